' Builds Crystal Reports record-selection formulas from the form's from/to boxes, shows the chosen
' report in Form_gozaresh's viewer, and filters keyboard input. print_havale_a_m turns each filled
' pair of boxes into an " and ..." fragment held in s1 to s8, joins the fragments after a fixed
' salmali condition, then loads one of three .rpt files picked by c1's text, sets its parameters
' and shows it modally. print_3 validates the c2 choice and the t1, t2 and t3 boxes before handing
' off to print_gabze_a or print_havale_a. KeyPress handlers restrict what can be typed, and
' TextBox54 reformats its digits as a slashed date that is copied into TextBox53.
Partial Public Class Form_gozaresh_Anbardaria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its selected text is compared with its first two items in print_3 to decide which print
    ''' routine runs.
    ''' </summary>
    Friend WithEvents c2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Each filter is added only when both ends of its range are filled; otherwise its fragment is
    ''' "" and drops out of the formula. All fragments are computed before the report choice, and no
    ''' report is shown if c1's text matches none of its first three items.
    ''' </summary>
    Private Sub print_havale_a_m()

        ' One document per report layout; each is disposed right after its viewer closes.
        Dim rp As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rp1 As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rp2 As CrystalDecisions.CrystalReports.Engine.ReportDocument


        ' Crystal's "in a to b" is an inclusive range. Val turns non-numeric text into 0 rather
        ' than failing.
        If Trim(t5.Text) <> "" And Trim(t6.Text) <> "" Then
            s1 = " and {havale_a_m.code_h} in " & Val(Trim(t5.Text)) & " to " & Val(t6.Text) & ""

        Else
            s1 = ""
        End If

        ''''''' date
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t7.Text))) = True And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t8.Text))) = True Then

            s2 = " and {havale_a_m.date}  in '" & Trim(t7.Text) & "' to  '" & Trim(t8.Text) & "'"
        Else
            s2 = ""
        End If


        If Trim(TextBox10.Text) <> "" And Trim(TextBox8.Text) <> "" Then

            s3 = ""
        Else
            s3 = ""
        End If


        ' The first three characters of t9 and t11 are read as a code_k_m value and the rest, from
        ' the fourth character on, as a code_m_m value, so "101005" means code_k_m 101 and
        ' code_m_m 5.
        If Trim(Mid(Trim(t9.Text), 1, 3)) <> "" And Trim(Mid(Trim(t11.Text), 1, 3)) <> "" And Trim(Mid(Trim(t9.Text), 4)) <> "" And Trim(Mid(Trim(t11.Text), 4)) <> "" Then


            ' With the same prefix, both bounds apply to that one code_k_m: "101005" to "101020"
            ' keeps code_k_m 101 with code_m_m from 5 to 20.
            If Trim(Mid(Trim(t9.Text), 1, 3)) = Trim(Mid(Trim(t11.Text), 1, 3)) Then

                s4 = " and (( {havale_a_m.code_k_m}= " & Val(Mid(Trim(t9.Text), 1, 3)) _
                     & " and {havale_a_m.code_m_m} >=" & Val(Mid(Trim(t9.Text), 4)) & ")" _
                     & " and ( {havale_a_m.code_k_m}  =" & Val(Mid(Trim(t11.Text), 1, 3)) _
                     & " and   {havale_a_m.code_m_m} <=" & Val(Mid(Trim(t11.Text), 4)) & ") ) "

            Else

                ' Different prefixes give three alternatives: "101005" to "103020" keeps 101 with
                ' code_m_m at least 5, 103 with code_m_m at most 20, or any code_m_m under
                ' code_k_m 102 to 102.
                s4 = " and (( {havale_a_m.code_k_m}=" & Val(Mid(Trim(t9.Text), 1, 3)) _
                    & " and {havale_a_m.code_m_m} >=" & Val(Mid(Trim(t9.Text), 4)) & ")" _
                    & " or ( {havale_a_m.code_k_m}  =" & Val(Mid(Trim(t11.Text), 1, 3)) _
                    & " and   {havale_a_m.code_m_m} <=" & Val(Mid(Trim(t11.Text), 4)) & ")" _
                    & " or({havale_a_m.code_k_m} in " & Val(Mid(Trim(t9.Text), 1, 3)) + 1 & " to " & Val(Mid(Trim(t11.Text), 1, 3)) - 1 & ")) "

            End If

        ElseIf Trim(Mid(Trim(t9.Text), 1, 3)) <> "" And Trim(Mid(Trim(t11.Text), 1, 3)) <> "" Then
            s4 = " and {havale_a_m.code_k_m} in " & Val(Mid(Trim(t9.Text), 1, 3)) & " to " & Val(Mid(Trim(t11.Text), 1, 3)) & ""

        ElseIf Trim(Mid(Trim(t9.Text), 4)) <> "" And Trim(Mid(Trim(t11.Text), 4)) <> "" Then
            ' Also leaves out rows whose code_m_m is 0.
            s4 = " and ({havale_a_m.code_m_m} in " & Val(Mid(Trim(t9.Text), 4)) & " to " & Val(Mid(Trim(t11.Text), 4)) & " and {havale_a_m.code_m_m}<> 0 )"

        Else
            s4 = ""
        End If


        If Trim(t1.Text) <> "" And Trim(t3.Text) <> "" Then


            ' Needs both t1 and t3 filled, and then matches code_a exactly against the value of
            ' t1.
            s5 = " and ({havale_a_m.code_a} =" & Val(Trim(t1.Text)) & ") "

        Else
            s5 = ""
        End If



        ' The same two-level range as s4, on code_k_k and code_m_k, built from numeric variables
        ' where 0 means the bound is not set.
        If code_g_k1 <> 0 And code_g_k2 <> 0 And code_k_k1 <> 0 And code_k_k2 <> 0 Then


            If code_g_k1 = code_g_k2 Then
                s6 = " and (( {havale_a_m.code_k_k}=" & code_g_k1 _
                     & " and {havale_a_m.code_m_k} >=" & code_k_k1 & ")" _
                     & " and ( {havale_a_m.code_k_k}  =" & code_g_k2 _
                     & " and   {havale_a_m.code_m_k} <=" & code_k_k2 & ") ) "

            Else
                ' When the code_k_k values are adjacent, e.g. 2 and 3, there is nothing between
                ' them, so the middle "in" range is left out; with 2 and 5 it becomes "in 3 to 4".
                If code_g_k2 - code_g_k1 = 1 Then

                    s6 = " and (( {havale_a_m.code_k_k}=" & code_g_k1 & " and {havale_a_m.code_m_k} >=" & code_k_k1 & ")" _
                     & " or ( {havale_a_m.code_k_k}  =" & code_g_k2 & " and   {havale_a_m.code_m_k} <=" & code_k_k2 & ") ) "
                Else

                    s6 = " and (( {havale_a_m.code_k_k}=" & code_g_k1 & " and {havale_a_m.code_m_k} >=" & code_k_k1 & ")" _
                               & " or ( {havale_a_m.code_k_k}  =" & code_g_k2 & " and   {havale_a_m.code_m_k} <=" & code_k_k2 & ")" _
                               & " or({havale_a_m.code_k_k} in " & code_g_k1 + 1 & " to " & code_g_k2 - 1 & ")) "
                End If
            End If

        ElseIf code_g_k1 <> 0 And code_g_k2 <> 0 Then

            s6 = " and {havale_a_m.code_k_k} in " & code_g_k1 & " to " & code_g_k2 & ""

        ElseIf code_k_k1 <> 0 And code_k_k2 <> 0 Then

            s6 = " and (({havale_a_m.code_m_k} in " & code_k_k1 & " to " & code_k_k2 & ") and {havale_a_m.code_m_k}<> 0 )"

        Else
            s6 = ""
        End If


        If Trim(t17.Text) <> "" And Trim(t18.Text) <> "" Then


            ' Commas are stripped before Val, so "1,500,000" becomes 1500000.
            s7 = " and ({havale_a_m.mab_k} in " & Val(Replace(t17.Text, ",", "")) & " to " & Val(Replace(t18.Text, ",", "")) & ")"

        Else
            s7 = ""
        End If


        If Trim(t17.Text) <> "" And Trim(t18.Text) <> "" Then


            ' Built from the same two boxes as s7 but tested against sum_k; the first report uses
            ' this fragment and the other two use s7.
            s8 = "  and {havale_a_m.sum_k} in " & Val(Replace(t17.Text, ",", "")) & " to " & Val(Replace(t18.Text, ",", "")) & ""

        Else
            s8 = ""
        End If


        ' The report is chosen by matching c1's trimmed text against its first three items in
        ' order.
        If Trim(c1.Text) = Trim(c1.Items(0)) Then


            rp = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            rp.Load(Form_voroda.directory & "\report\Havale_a_kh_ma.rpt")
            rep_set.seting(rp, "", "", "", "")


            rp.SetParameterValue("ha_as", Trim(t5.Text))
            rp.SetParameterValue("ha_ta", Trim(t6.Text))

            rp.SetParameterValue("date_as", Trim(t7.Text))
            rp.SetParameterValue("date_ta", Trim(t8.Text))

            rp.SetParameterValue("sand_as", Trim(TextBox10.Text))
            rp.SetParameterValue("sanad_ta", Trim(TextBox8.Text))

            rp.SetParameterValue("code_a", Trim(t1.Text))
            rp.SetParameterValue("name_a", Trim(t2.Text))

            rp.SetParameterValue("m_m_as", Trim(t9.Text))
            rp.SetParameterValue("m_m_ta", Trim(t11.Text))

            rp.SetParameterValue("mab_ta", Val(Replace(t18.Text, ",", "")))
            rp.SetParameterValue("mab_as", Val(Replace(t17.Text, ",", "")))

            ' Every fragment starts with " and", so they can be concatenated directly after the
            ' salmali condition.
            rp.RecordSelectionFormula = "{havale_a_m.salmali}=" & modPublic.codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s8

            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            ' ShowDialog blocks until the viewer is closed, so Dispose runs only after the report
            ' is no longer shown.
            Form_gozaresh.ShowDialog()
            rp.Dispose()

        ElseIf Trim(c1.Text) = Trim(c1.Items(1)) Then


            rp1 = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            rp1.Load(Form_voroda.directory & "\report\Havale_a_tafz_ma.rpt")
            rep_set.seting(rp1, "", "", "", "")


            rp1.SetParameterValue("ha_as", Trim(t5.Text))
            rp1.SetParameterValue("ha_ta", Trim(t6.Text))
            rp1.SetParameterValue("date_as", Trim(t7.Text))
            rp1.SetParameterValue("date_ta", Trim(t8.Text))

            rp1.SetParameterValue("sand_as", Trim(TextBox10.Text))
            rp1.SetParameterValue("sanad_ta", Trim(TextBox8.Text))

            rp1.SetParameterValue("m_m_as", Trim(t9.Text))
            rp1.SetParameterValue("m_m_ta", Trim(t11.Text))

            rp1.SetParameterValue("code_a", Trim(t1.Text))
            rp1.SetParameterValue("name_a", Trim(t2.Text))

            rp1.SetParameterValue("mab_ta", Val(Replace(t18.Text, ",", "")))
            rp1.SetParameterValue("mab_as", Val(Replace(t17.Text, ",", "")))

            rp1.RecordSelectionFormula = "{havale_a_m.salmali}=" & modPublic.codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7

            Form_gozaresh.CrystalReportViewer1.ReportSource = rp1
            Form_gozaresh.ShowDialog()
            rp1.Dispose()


        ElseIf Trim(c1.Text) = Trim(c1.Items(2)) Then

            rp2 = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            rp2.Load(Form_voroda.directory & "\report\Havale_a_kh_m_ma.rpt")
            rep_set.seting(rp2, "", "", "", "")


            rp2.SetParameterValue("ha_as", Trim(t5.Text))
            rp2.SetParameterValue("ha_ta", Trim(t6.Text))
            rp2.SetParameterValue("date_as", Trim(t7.Text))
            rp2.SetParameterValue("date_ta", Trim(t8.Text))

            rp2.SetParameterValue("sand_as", Trim(TextBox10.Text))
            rp2.SetParameterValue("sanad_ta", Trim(TextBox8.Text))

            rp2.SetParameterValue("m_m_as", Trim(t9.Text))
            rp2.SetParameterValue("m_m_ta", Trim(t11.Text))

            ' Unlike the other two reports, this one receives code_a as a number through Val
            ' instead of the trimmed text.
            rp2.SetParameterValue("code_a", Val(t1.Text))
            rp2.SetParameterValue("name_a", Trim(t2.Text))

            rp2.SetParameterValue("mab_ta", Val(Replace(t18.Text, ",", "")))
            rp2.SetParameterValue("mab_as", Val(Replace(t17.Text, ",", "")))

            rp2.RecordSelectionFormula = "{havale_a_m.salmali}=" & modPublic.codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7

            Form_gozaresh.CrystalReportViewer1.ReportSource = rp2
            Form_gozaresh.ShowDialog()
            rp2.Dispose()


        End If

    End Sub


    ''' <summary>
    ''' The two c2 checks are separate Ifs; if c2's text matches neither of its first two items,
    ''' nothing is printed.
    ''' </summary>
    Private Sub print_3()
        If Trim(c2.Text) = Trim(c2.Items(0)) Then


            ' Both checks show an error message and leave before any report is built.
            If Trim(t2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا انبار مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Trim(t1.Text) <> Trim(t3.Text) Then
                Pmsgbox.ShowMessage(1, "انبار (از - تا) باید مساوی باشند", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            print_gabze_a()

        End If

        If Trim(c2.Text) = Trim(c2.Items(1)) Then

            ' When c1 is on its third item, the t2 and t1/t3 checks are skipped for this branch.
            If Trim(t2.Text) = "" And Trim(c1.Text) <> Trim(c1.Items(2)) Then
                Pmsgbox.ShowMessage(1, "لطفا انبار مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Trim(t1.Text) <> Trim(t3.Text) And Trim(c1.Text) <> Trim(c1.Items(2)) Then
                Pmsgbox.ShowMessage(1, "انبار (از - تا) باید مساوی باشند", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            print_havale_a()
        End If


    End Sub




    Private Sub TextBox57_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t18.KeyPress, t17.KeyPress, TextBox25.KeyPress, TextBox26.KeyPress, TextBox29.KeyPress, TextBox28.KeyPress, TextBox21.KeyPress, TextBox17.KeyPress, TextBox19.KeyPress, TextBox5.KeyPress, t15.KeyPress, t13.KeyPress, t11.KeyPress, t9.KeyPress, t3.KeyPress, t1.KeyPress, t5.KeyPress, t6.KeyPress, TextBox10.KeyPress, TextBox8.KeyPress, TextBox45.KeyPress, TextBox47.KeyPress, TextBox49.KeyPress, TextBox51.KeyPress, TextBox55.KeyPress, TextBox57.KeyPress
        ' Only characters IsNumeric accepts (digits) and backspace pass; any other key is replaced
        ' by the null character so it is not typed.
        If Not (IsNumeric(e.KeyChar)) And e.KeyChar <> vbBack Then
            e.KeyChar = Nothing
            Exit Sub
        Else
            Exit Sub
        End If

    End Sub

    Private Sub ComboBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox5.KeyPress, ComboBox13.KeyPress, c1.KeyPress
        ' Typing is blocked in these combo boxes, so their text changes only by choosing an item.
        e.KeyChar = Nothing
    End Sub

    Private Sub TextBox54_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox54.TextChanged
        ' Slashes are removed and the digits are regrouped, so typing 14020115 shows "1402/01/15".
        TextBox54.Text = Format(Val(Replace(TextBox54.Text, "/", "")), "####/##/##")
        ' Rewriting Text moves the caret, so it is put back at the end to let typing continue.
        TextBox54.SelectionStart = Len(TextBox54.Text)
        TextBox53.Text = TextBox54.Text
    End Sub

End Class
