' Lets the user filter receipts or payments and print a Crystal report for whichever of the two
' tabs is selected. The toolbar handlers go through filter_k and print_k, which choose the
' receipts branch for TabItem1 and the payments branch for TabItem2. Filtering only opens the
' matching filter dialog. Because that dialog is used through its default instance, its text boxes
' keep their values after it closes, and print_d or print_p later read them into range fragments
' held in s1 to s10. The report is shown modally in Form_gozaresh and released once that dialog
' closes.
Partial Public Class Form_moro_daryaft_pardakhta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These text boxes are declared WithEvents, so methods with Handles clauses can bind to their
    ''' events.
    ''' </summary>
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Reads the receipt filter dialog's current values, even if it was never opened, in which case
    ''' every fragment comes out empty and only the fiscal-year clause filters.
    ''' </summary>
    Private Sub print_d()

        ' Each range is added only when both bounds are filled in, so a half-filled pair is
        ' ignored rather than treated as open-ended.
        If Trim(Form_filter_moro_daryafta.TextBox16.Text) <> "" And Trim(Form_filter_moro_daryafta.TextBox15.Text) <> "" Then
            ' Thousands separators are stripped before Val, so "1,250" becomes 1250. Non-numeric
            ' text yields 0. The Crystal "in a to b" range includes both ends.
            s1 = " and ({moror_daryaft.code_d} in " & Val(Replace(Trim(Form_filter_moro_daryafta.TextBox16.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_daryafta.TextBox15.Text), ",", "")) & ")"
        Else
            s1 = ""
        End If
        ' The Gregorian conversion only decides whether the fragment is added. The fragment itself
        ' compares the Shamsi text as a quoted string, so the range works on text order.
        If IsDate(ShamsiToMiladi(Trim(Form_filter_moro_daryafta.TextBox17.Text))) And IsDate(ShamsiToMiladi(Form_filter_moro_daryafta.TextBox3.Text)) Then
            s2 = " and ({moror_daryaft.date} in '" & Trim(Replace(Trim(Form_filter_moro_daryafta.TextBox17.Text), ",", "")) & "' to  '" & Trim(Replace(Trim(Form_filter_moro_daryafta.TextBox3.Text), ",", "")) & "')"
        Else
            s2 = ""
        End If
        If Trim(Form_filter_moro_daryafta.TextBox6.Text) <> "" And Trim(Form_filter_moro_daryafta.TextBox2.Text) <> "" Then
            s3 = " and ({moror_daryaft.sanad} in " & Val(Replace(Trim(Form_filter_moro_daryafta.TextBox6.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_daryafta.TextBox2.Text), ",", "")) & ")"
        Else
            s3 = ""
        End If
        If Trim(Form_filter_moro_daryafta.TextBox8.Text) <> "" And Trim(Form_filter_moro_daryafta.TextBox13.Text) <> "" Then
            ' The payment-code bounds are quoted and not passed through Val, so they stay text and
            ' keep any leading zeros; the same holds for code_dar below.
            s4 = " and ({moror_daryaft.code_pay} in '" & Trim(Replace(Trim(Form_filter_moro_daryafta.TextBox8.Text), ",", "")) & "' to  '" & Trim(Replace(Trim(Form_filter_moro_daryafta.TextBox13.Text), ",", "")) & "')"
        Else
            s4 = ""
        End If
        If Trim(Form_filter_moro_daryafta.TextBox20.Text) <> "" And Trim(Form_filter_moro_daryafta.TextBox18.Text) <> "" Then
            s5 = " and ({moror_daryaft.code_dar} in '" & Trim(Replace(Trim(Form_filter_moro_daryafta.TextBox20.Text), ",", "")) & "' to  '" & Trim(Replace(Trim(Form_filter_moro_daryafta.TextBox18.Text), ",", "")) & "')"
        Else
            s5 = ""
        End If

        If Trim(Form_filter_moro_daryafta.TextBox11.Text) <> "" And Trim(Form_filter_moro_daryafta.TextBox10.Text) <> "" Then
            s6 = " and ( {moror_daryaft.sum} in " & Val(Replace(Trim(Form_filter_moro_daryafta.TextBox11.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_daryafta.TextBox10.Text), ",", "")) & ")"
        Else
            s6 = ""
        End If
        If Trim(Form_filter_moro_daryafta.TextBox9.Text) <> "" And Trim(Form_filter_moro_daryafta.TextBox5.Text) <> "" Then
            s7 = " and ({moror_daryaft.vaghe_nagde} in " & Val(Replace(Trim(Form_filter_moro_daryafta.TextBox9.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_daryafta.TextBox5.Text), ",", "")) & ")"
        Else
            s7 = ""
        End If
        If Trim(Form_filter_moro_daryafta.TextBox4.Text) <> "" And Trim(Form_filter_moro_daryafta.TextBox1.Text) <> "" Then
            s8 = " and ({moror_daryaft.expr1} in " & Val(Replace(Trim(Form_filter_moro_daryafta.TextBox4.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_daryafta.TextBox1.Text), ",", "")) & ")"
        Else
            s8 = ""
        End If
        ' With the first status option, only rows whose sanad is non-null and nonzero are kept.
        ' With the second, only rows whose sanad is zero or null are kept. Any other text adds no
        ' status filter.
        If Trim(Form_filter_moro_daryafta.ComboBox3.Text) = "ثبت شده" Then
            s9 = " and {moror_daryaft.sanad} <> 0 and   isnull({moror_daryaft.sanad})=false  "
        ElseIf Trim(Form_filter_moro_daryafta.ComboBox3.Text) = "پیش نویس" Then
            s9 = " and ({moror_daryaft.sanad} = 0 or isnull({moror_daryaft.sanad})=true) "
        Else
            s9 = ""
        End If
        ' The fragments sit in s1 to s9 rather than locals, so they keep their values after this
        ' method returns.
        Dim rpt2 As New moror_daryaft
        ' seting runs on the fresh report before the selection formula is assigned, so the
        ' assignment below decides the final selection.
        seting(rpt2, "", "", "", "")
        ' The salmali clause is always present, so every fragment must begin with " and" to append
        ' cleanly. An empty fragment leaves the formula unchanged. The fragments are all joined by
        ' "and", so their order does not change the result.
        rpt2.RecordSelectionFormula = "{moror_daryaft.salmali}=" + codesalmali + "" + s1 + s2 + s3 + s4 + s6 + s7 + s8 + s9 + s5

        ' ShowDialog blocks until the viewer closes. Only then is the report detached and
        ' disposed, so the viewer never holds a disposed report while it is showing.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt2
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rpt2.Close()
        rpt2.Dispose()
    End Sub
    ''' <summary>
    ''' Builds the payments report the same way as print_d, but on moro_pardakht fields: code_p
    ''' instead of code_d, expr5 in place of expr1, and an extra expr4 range in s10.
    ''' </summary>
    Private Sub print_p()

        If Trim(Form_filter_moro_pardakhta.TextBox16.Text) <> "" And Trim(Form_filter_moro_pardakhta.TextBox15.Text) <> "" Then
            s1 = " and ({moro_pardakht.code_p} in " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox16.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox15.Text), ",", "")) & ")"
        Else
            s1 = ""
        End If
        ' As with receipts, both dates must convert for the fragment to be added, but the quoted
        ' Shamsi text is what the formula compares.
        If IsDate(ShamsiToMiladi(Trim(Form_filter_moro_pardakhta.TextBox17.Text))) And IsDate(ShamsiToMiladi(Form_filter_moro_pardakhta.TextBox3.Text)) Then
            s2 = " and ({moro_pardakht.date} in '" & Trim(Replace(Trim(Form_filter_moro_pardakhta.TextBox17.Text), ",", "")) & "' to  '" & Trim(Replace(Trim(Form_filter_moro_pardakhta.TextBox3.Text), ",", "")) & "')"
        Else
            s2 = ""
        End If
        If Trim(Form_filter_moro_pardakhta.TextBox6.Text) <> "" And Trim(Form_filter_moro_pardakhta.TextBox2.Text) <> "" Then
            s3 = " and ({moro_pardakht.sanad} in " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox6.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox2.Text), ",", "")) & ")"
        Else
            s3 = ""
        End If
        If Trim(Form_filter_moro_pardakhta.TextBox8.Text) <> "" And Trim(Form_filter_moro_pardakhta.TextBox13.Text) <> "" Then
            s4 = " and ({moro_pardakht.code_pay} in '" & Trim(Replace(Trim(Form_filter_moro_pardakhta.TextBox8.Text), ",", "")) & "' to  '" & Trim(Replace(Trim(Form_filter_moro_pardakhta.TextBox13.Text), ",", "")) & "')"
        Else
            s4 = ""
        End If
        If Trim(Form_filter_moro_pardakhta.TextBox20.Text) <> "" And Trim(Form_filter_moro_pardakhta.TextBox18.Text) <> "" Then
            s5 = " and ({moro_pardakht.code_dar} in '" & Trim(Replace(Trim(Form_filter_moro_pardakhta.TextBox20.Text), ",", "")) & "' to  '" & Trim(Replace(Trim(Form_filter_moro_pardakhta.TextBox18.Text), ",", "")) & "')"
        Else
            s5 = ""
        End If


        If Trim(Form_filter_moro_pardakhta.TextBox11.Text) <> "" And Trim(Form_filter_moro_pardakhta.TextBox10.Text) <> "" Then
            s6 = " and ( {moro_pardakht.sum} in " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox11.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox10.Text), ",", "")) & ")"
        Else
            s6 = ""
        End If
        If Trim(Form_filter_moro_pardakhta.TextBox9.Text) <> "" And Trim(Form_filter_moro_pardakhta.TextBox5.Text) <> "" Then
            s7 = " and ({moro_pardakht.vaghe_nagde} in " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox9.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox5.Text), ",", "")) & ")"
        Else
            s7 = ""
        End If
        If Trim(Form_filter_moro_pardakhta.TextBox4.Text) <> "" And Trim(Form_filter_moro_pardakhta.TextBox1.Text) <> "" Then
            s8 = " and ({moro_pardakht.expr5} in " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox4.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox1.Text), ",", "")) & ")"
        Else
            s8 = ""
        End If

        ' s10 is set only in this method and joined only into the payments formula.
        If Trim(Form_filter_moro_pardakhta.TextBox22.Text) <> "" And Trim(Form_filter_moro_pardakhta.TextBox21.Text) <> "" Then
            s10 = " and ({moro_pardakht.expr4} in " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox22.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_moro_pardakhta.TextBox21.Text), ",", "")) & ")"
        Else
            s10 = ""
        End If


        ' Matches the receipts status rule: nonzero, non-null sanad for the first option, and zero
        ' or null for the second.
        If Trim(Form_filter_moro_pardakhta.ComboBox3.Text) = "ثبت شده" Then
            s9 = " and {moro_pardakht.sanad} <> 0 and isnull({moro_pardakht.sanad})=false  "
        ElseIf Trim(Form_filter_moro_pardakhta.ComboBox3.Text) = "پیش نویس" Then
            s9 = " and ({moro_pardakht.sanad} = 0 or isnull({moro_pardakht.sanad})=true) "
        Else
            s9 = ""
        End If

        Dim rpt2 As New moror_pay
        seting(rpt2, "", "", "", "")
        ' codesalmali is joined without quotes, so the fiscal-year field is compared as a number.
        ' With a code of 3 and only a sum range of 100 to 500 given, the formula is
        ' {moro_pardakht.salmali}=3 and ( {moro_pardakht.sum} in 100 to  500).
        rpt2.RecordSelectionFormula = "{moro_pardakht.salmali}=" + codesalmali + "" + s1 + s2 + s3 + s4 + s6 + s7 + s8 + s9 + s10 + s5
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt2
        Form_gozaresh.ShowDialog()
        ' The source is cleared before Close and Dispose so the shared viewer is left empty for
        ' the next report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rpt2.Close()
        rpt2.Dispose()
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

    End Sub
    Private Sub filter_k()
        ' The two tests are separate If blocks, but the tab names differ, so at most one dialog
        ' opens. Any other selected tab does nothing.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Form_filter_moro_daryafta.ShowDialog()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            Form_filter_moro_pardakhta.ShowDialog()
        End If
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Only opens a filter dialog. The values entered take effect at the next print.
        filter_k()
    End Sub
    Private Sub print_k()
        ' Chooses the receipts or payments report to match the filter dialog that filter_k would
        ' open for the same tab.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            print_d()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            print_p()
        End If
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ' Prints using whatever filter values are currently in the matching dialog.
        print_k()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Closes this form only. The filter dialogs' default instances are not touched here, so
        ' their values stay as they were.
        Me.Close()
    End Sub

End Class
