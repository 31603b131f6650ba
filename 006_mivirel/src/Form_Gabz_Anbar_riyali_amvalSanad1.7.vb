' Handles a receipt document's form: it formats amount boxes with thousands separators as the user
' types, and it locks or unlocks editing depending on whether TextBox10 holds a nonzero value. It
' recomputes three percentage amounts and a total from the amount in TextBox4. When printing, it
' turns that amount into Persian words through Adad and Three and writes the words to table mab.
' It then looks up the signers valid on the date in TextBox2 and shows the report filtered to this
' document and the user's fiscal years. The mab update runs before the report viewer opens.
Imports System.Data.SqlClient
Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1
    Inherits System.Windows.Forms.Form

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Commas are stripped so Val can parse the whole number, then the number is reformatted.
        ' Assigning Text raises TextChanged again, but the second pass yields the same text, so
        ' the recursion stops there.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        ' Replacing Text moves the caret, so it is put back at the end to let typing continue.
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If Trim(TextBox5.Text) = "0.00" Then TextBox5.Text = ""
    End Sub
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        ' A lone "0" is cleared, so a zero and a blank box both take the unlocked branch below.
        If Trim(TextBox10.Text) = "0" Then TextBox10.Text = ""
        ' A nonzero value locks the grid, the date box and all rate/amount boxes. Zero or blank
        ' makes the grid editable again except for the fixed columns listed below.
        If Val(TextBox10.Text) <> 0 Then
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox15.Enabled = False

            t1.Enabled = False
            t2.Enabled = False
            t3.Enabled = False
            t4.Enabled = False
            t5.Enabled = False
            t6.Enabled = False


            TextBox6.Enabled = False

        Else
            ' If the grid has fewer than 18 columns, the first missing index throws. The rest of
            ' this block is then skipped and the three text boxes keep their state, while t1 to t6
            ' are still re-enabled because they sit after the Try.
            Try
                DataGridView1.ReadOnly = False
                DataGridView1.Columns(0).ReadOnly = True

                DataGridView1.Columns(1).ReadOnly = True
                DataGridView1.Columns(2).ReadOnly = True

                DataGridView1.Columns(4).ReadOnly = True
                DataGridView1.Columns(8).ReadOnly = True
                DataGridView1.Columns(9).ReadOnly = True

                DataGridView1.Columns(13).ReadOnly = True
                DataGridView1.Columns(14).ReadOnly = True
                DataGridView1.Columns(15).ReadOnly = True
                DataGridView1.Columns(16).ReadOnly = True
                DataGridView1.Columns(17).ReadOnly = True

                TextBox15.Enabled = True
                TextBox2.Enabled = True
                TextBox6.Enabled = True
            Catch ex As Exception
            End Try
            t1.Enabled = True
            t2.Enabled = True
            t3.Enabled = True
            t4.Enabled = True
            t5.Enabled = True
            t6.Enabled = True


        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' This pattern has no decimal part, so the amount is shown as a whole number with
        ' thousands separators.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
        ' Each percentage amount is recomputed only when the amount and its own rate are both
        ' positive. Otherwise t2, t4 and t6 keep whatever they held before. Example: amount
        ' 1,000,000 with t1 = 9 gives t2 = 90000.
        If Val(Replace(TextBox4.Text, ",", "")) > 0 Then
            If Val(t1.Text) > 0 Then
                t2.Text = Math.Round((Val(Replace(TextBox4.Text, ",", "")) * Val(t1.Text)) / 100, 2)
            End If
            If Val(t3.Text) > 0 Then
                t4.Text = Math.Round((Val(Replace(TextBox4.Text, ",", "")) * Val(t3.Text)) / 100, 2)
            End If
            If Val(t5.Text) > 0 Then
                t6.Text = Math.Round((Val(Replace(TextBox4.Text, ",", "")) * Val(t5.Text)) / 100, 2)
            End If

        End If
        ' The total adds t2 and t6 and subtracts t4. Continuing the example with t3 = 3 and t6
        ' empty: 1000000 + 90000 + 0 - 30000 = 1060000. This runs even when the amount is zero,
        ' using the stale t2, t4 and t6 values.
        t7.Text = Val(Replace(TextBox4.Text, ",", "")) + Val(Replace(t2.Text, ",", "")) + Val(Replace(t6.Text, ",", "")) - Val(Replace(t4.Text, ",", ""))

    End Sub
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        ' Only digits, backspace and the comma are let through; for any other key the character is
        ' overwritten.
        If Not IsNumeric(e.KeyChar) And (e.KeyChar <> vbBack) And e.KeyChar <> "," Then e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Renders the thousands, millions, billions and trillions groups of Number in Persian words.
    ''' Zero returns the word for zero, and a number whose text is longer than 15 characters returns
    ''' a fixed "too large" text.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        If Number = 0 Then
            Adad = "صفر"
            Exit Function
        End If

        Dim n(4) As Double
        Dim i As Byte, j As Byte, n1 As String, L As Byte, SS As Boolean

        ' Str puts a leading space before positive numbers, so Trim is needed for the length to
        ' count digits only.
        n1 = Trim(Str(Number))


        L = Len(n1)
        If L > 15 Then
            Adad = "بسيار بزرگ"
            Exit Function
        End If

        ' Left-pads the digits to 15 so every three-digit group sits at a fixed position.
        For i = 1 To 15 - L
            n1 = "0" & n1
        Next



        ' Reads Ceiling(L/3) groups, capped at 4, from positions 10-12, 7-9, 4-6 and 1-3 into n(4)
        ' down to n(1). Digits 13-15 are never read, so the last three digits never appear in the
        ' result. Example: 1234000 gives L = 7 and 3 groups, with n(4) = 234 and n(3) = 1.
        For i = 1 To Math.Min(4, Int(L / 3 + 0.99))
            n(4 - i + 1) = Val(Mid(n1, 3 * (4 - i) + 1, 3))
        Next


        ' SS records whether an earlier group was written, so " و " is inserted only between
        ' groups. For the example this yields Three(1) with the million word, then " و ", then
        ' Three(234) with the thousand word.
        SS = False
        n1 = ""
        For i = 0 To 4
            If n(i) <> 0 Then
                Select Case i
                    Case 1
                        n1 = n1 & Three(n(i)) & " تريليون"
                        SS = True
                    Case 2
                        n1 = n1 & IIf(SS, " و ", "") & Three(n(i)) & " ميليارد"
                        SS = True
                    Case 3
                        n1 = n1 & IIf(SS, " و ", "") & Three(n(i)) & " ميليون"
                        SS = True
                    Case 4
                        n1 = n1 & IIf(SS, " و ", "") & Three(n(i)) & " هزار"
                        SS = True
                    Case 5
                        n1 = n1 & IIf(SS, " و ", "") & Three(n(i))
                End Select
            End If
        Next

        Adad = n1
    End Function

    ''' <summary>
    ''' Converts 0 to 999 into Persian words. Zero gives an empty string, which prints uses to
    ''' detect a zero last group.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim N_ As String = ""
        Dim n(2) As Byte
        Dim i As Long, L As Long

        L = Len(Trim(Str(Number)))

        If Number = 0 Then Return ""

        If Number = 100 Then Return "يكصد"

        If L = 2 Then n(0) = 0
        If L = 1 Then
            n(0) = 0 : n(1) = 0
        End If

        ' Places the digits right-aligned: n(2) gets the units, n(1) the tens and n(0) the
        ' hundreds. Positions the number is too short to fill stay 0.
        For i = 1 To L
            n(2 - i + 1) = Mid(Trim(Str(Number)), L - i + 1, 1)
        Next


        Select Case n(0)
            Case 1
                N_ = "يكصد"
            Case 2
                N_ = "دويست"
            Case 3
                N_ = "سيصد"
            Case 4
                N_ = "چهارصد"
            Case 5
                N_ = "پانصد"
            Case 6
                N_ = "ششصد"
            Case 7
                N_ = "هفتصد"
            Case 8
                N_ = "هشتصد"
            Case 9
                N_ = "نهصد"
        End Select


        ' A tens digit of 1 selects one of the ten-to-nineteen words from the units digit. The
        ' units block below is skipped in that case so the unit is not added twice.
        Select Case n(1)
            Case 1
                Select Case n(2)
                    Case 0
                        N_ &= " و ده"
                    Case 1
                        N_ &= " و يازده"
                    Case 2
                        N_ &= " و دوازده"
                    Case 3
                        N_ &= " و سيزده"
                    Case 4
                        N_ &= " و چهارده"
                    Case 5
                        N_ &= " و پانزده"
                    Case 6
                        N_ &= " و شانزده"
                    Case 7
                        N_ &= " و هفده"
                    Case 8
                        N_ &= " و هجده"
                    Case 9
                        N_ &= " و نوزده"
                End Select
            Case 2
                N_ &= " و بيست"
            Case 3
                N_ &= " و سي"
            Case 4
                N_ &= " و چهل"
            Case 5
                N_ &= " و پنجاه"
            Case 6
                N_ &= " و شصت"
            Case 7
                N_ &= " و هفتاد"
            Case 8
                N_ &= " و هشتاد"
            Case 9
                N_ &= " و نود"
        End Select


        If n(1) <> 1 Then
            Select Case n(2)
                Case 1
                    N_ &= " و يك"
                Case 2
                    N_ &= " و دو"
                Case 3
                    N_ &= " و سه"
                Case 4
                    N_ &= " و چهار"
                Case 5
                    N_ &= " و پنج"
                Case 6
                    N_ &= " و شش"
                Case 7
                    N_ &= " و هفت"
                Case 8
                    N_ &= " و هشت"
                Case 9
                    N_ &= " و نه"
            End Select
        End If
        ' Every tens and units word is prefixed with " و ". When there is no hundreds digit, the
        ' first three characters, that leading " و ", are cut off. Example: 45 builds " و چهل و
        ' پنج" and returns "چهل و پنج".
        N_ = IIf(L < 3, Mid(N_, 4, Len(N_) - 3), N_)
        Return N_

    End Function
    Private Sub prints()
        Dim mab As String
        ' The length includes the commas TextBox4 displays. Text of 16 or more characters stores
        ' an empty string instead of words.
        If Len(Trim(TextBox4.Text)) < 16 Then
            If Len(Trim(TextBox4.Text)) > 3 Then

                ' Splits the text into its last three characters and everything before them. The
                ' leading part, padded with "000", goes to Adad, which ignores the last group. The
                ' last three characters go to Three. When that last group is zero, the joining " و
                ' " is left out.
                If Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                    mab = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " ریال"
                Else
                    mab = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) & " ریال"
                End If

            Else
                ' Three characters or fewer contain no comma, so Val reads the whole amount.
                mab = Three(Trim(Val(TextBox4.Text))) & " ریال"
            End If
            Dim cmd_km As New SqlCommand
            cmd_km.Connection = Form_voroda.con
            ' The UPDATE has no WHERE clause, so every row of mab receives the text.
            ' ExecuteNonQuery throws if the shared connection is not open.
            cmd_km.CommandText = " update mab set mab=@mab "

            cmd_km.CommandType = CommandType.Text
            cmd_km.Parameters.AddWithValue("@mab", mab)

            cmd_km.ExecuteNonQuery()
        Else
            Dim cmd_km As New SqlCommand
            cmd_km.Connection = Form_voroda.con
            cmd_km.CommandText = " update mab set mab=@mab "

            cmd_km.CommandType = CommandType.Text
            cmd_km.Parameters.AddWithValue("@mab", "")


            cmd_km.ExecuteNonQuery()
        End If

        Dim rpt As New gabz_a_r_amvals
        Dim samat1, name1, samat2, name2, samat3, name3, name4 As String
        samat1 = "" : name1 = ""
        samat2 = "" : name2 = ""
        samat3 = "" : name3 = ""
        name4 = ""
        Dim dt As New DataTable
        ' Single quotes are doubled because the date is spliced into the query text. A signer row
        ' matches when date_as is not after this date and date_ta is not before it.
        Dim aztar As String = Replace(TextBox2.Text, "'", "''")

        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & aztar & "' and date_ta>='" & aztar & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        ' Only the first matching row is used. If none matches, that role's title and name stay
        ' empty strings on the report.
        If dt.Rows.Count > 0 Then
            samat1 = Trim(dt.Rows(0).Item(0).ToString)
            name1 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & aztar & "' and date_ta>='" & aztar & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat2 = Trim(dt.Rows(0).Item(0).ToString)
            name2 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & aztar & "' and date_ta>='" & aztar & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat3 = Trim(dt.Rows(0).Item(0).ToString)
            name3 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        ' For this role only the name is read; no title parameter is set for it.
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & aztar & "' and date_ta>='" & aztar & "' and amzakonade=N'کارپرداز'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            name4 = Trim(dt.Rows(0).Item(1).ToString)
        End If
        rpt.SetParameterValue("samat1", samat1)
        rpt.SetParameterValue("name1", name1)
        rpt.SetParameterValue("samat2", samat2)
        rpt.SetParameterValue("name2", name2)
        rpt.SetParameterValue("samat3", samat3)
        rpt.SetParameterValue("name3", name3)
        rpt.SetParameterValue("TadadAshar", TadadAshar)

        rpt.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        rpt.SetParameterValue("name4", name4)
        rep_set.seting(rpt, "", "", "", "")

        Dim str_salmali As String = ""
        Dim dt_salmali As New DataTable
        ' Collects every fiscal-year code tied to the current code_dy and ORs them into one
        ' clause. Example: codes 5 and 6 give " and ( {g_anbar.salmali}=5 or {g_anbar.salmali}=6
        ' )". If no rows come back, no fiscal-year filter is added.
        dt_salmali = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Replace(Classfrm.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt_salmali.Rows.Count > 0 Then

            For i As Integer = 0 To dt_salmali.Rows.Count - 1
                If i = 0 Then
                    str_salmali = " {g_anbar.salmali}=" & Val(dt_salmali.Rows(i).Item(0).ToString) & "  "
                Else
                    str_salmali = str_salmali & " or  {g_anbar.salmali}=" & Val(dt_salmali.Rows(i).Item(0).ToString) & "  "
                End If

            Next

            str_salmali = " and (" & str_salmali & " )"
        End If


        ' Limits the report to receipts of type 'b' with this document code and the code in
        ' TextBox7. Val turns a blank box into 0.
        rpt.RecordSelectionFormula = "{g_anbar.noe}='b'  and {g_anbar.code_g}=" & Val(TextBox1.Text) & " and {g_anbar.code_a}=" & Val(TextBox7.Text) & str_salmali
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        ' The viewer is shown modally, so prints returns only after it is closed.
        Form_gozaresh.ShowDialog()
    End Sub


End Class
