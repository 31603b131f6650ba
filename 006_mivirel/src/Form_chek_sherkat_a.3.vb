' Builds a Crystal Reports record selection formula from range filters typed on one of two filter
' forms, then shows the filtered cheque report in the shared viewer form. print_vosoly reads
' Form_filter_chek_sh2a and filters chek_vosolshode_shercat. print_b reads Form_filter_chek_sh3a
' and filters chek_bargashty_shercat. Each method writes optional range clauses into the shared s
' fields and joins them after a salmali test against codesalmali. It then assigns the report to
' the viewer on Form_gozaresh and opens that form modally. Both methods overwrite s1 to s3 and s5
' to s10 before joining, so clauses from an earlier run are not reused.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_chek_sherkat_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hold the clause fragments for the report being built. Each is either empty or begins with "
    ''' and ", so they can follow the salmali test in any order without a dangling operator.
    ''' </summary>
    Public s1, s2, s3, s4, s5, s6, s7, s8, s9, s10 As String

    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The filter values come from the default instance of Form_filter_chek_sh2a, so that form must
    ''' already hold the user's input when this runs.
    ''' </summary>
    Private Sub print_vosoly()
        ' Commas are removed before Val, so "1,250,000" gives 1250000. The amount range is added
        ' when both boxes are filled in, so a range starting at 0 still limits the amounts.
        If Trim(Form_filter_chek_sh2a.TextBox5.Text) <> "" And Trim(Form_filter_chek_sh2a.TextBox33.Text) <> "" Then
            'mablagh:
            s1 = " and ({chek_vosolshode_shercat.mablag} in " & Val(Replace(Trim(Form_filter_chek_sh2a.TextBox5.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_chek_sh2a.TextBox33.Text), ",", "")) & ")"
        Else
            s1 = ""
        End If
        ' Unlike the amount, commas are not stripped here. Val stops at the first character that
        ' is not part of a number, so "1,250" gives 1 and "abc" gives 0.
        If Trim(Form_filter_chek_sh2a.TextBox3.Text) <> "" And Trim(Form_filter_chek_sh2a.TextBox32.Text) <> "" Then
            'shomare chek:
            s2 = " and ({chek_vosolshode_shercat.sh_chek} in " & Val(Form_filter_chek_sh2a.TextBox3.Text) & " to  " & Val(Form_filter_chek_sh2a.TextBox32.Text) & ")"
        Else
            s2 = ""
        End If
        ' Both ends must convert through ShamsiToMiladi to a valid date. However, the trimmed
        ' original text, not the converted date, goes into the formula as a quoted string. The
        ' range is therefore compared as text, which follows calendar order only when both ends
        ' and the stored values share one fixed-width layout.
        If IsDate(ShamsiToMiladi(Form_filter_chek_sh2a.TextBox6.Text)) And IsDate(ShamsiToMiladi(Form_filter_chek_sh2a.TextBox31.Text)) Then
            'date chek:
            s3 = " and ({chek_vosolshode_shercat.date_chek} in '" & Trim(Form_filter_chek_sh2a.TextBox6.Text) & "' to  '" & Trim(Form_filter_chek_sh2a.TextBox31.Text) & "')"
        Else
            s3 = ""
        End If
        If Trim(Form_filter_chek_sh2a.TextBox12.Text) <> "" And Trim(Form_filter_chek_sh2a.TextBox2.Text) <> "" Then
            ' The bank codes go through Val, so only the numeric value becomes
            ' the formula literal.
            s5 = " and ({chek_vosolshode_shercat.code_bank} in " & Val(Form_filter_chek_sh2a.TextBox12.Text) & " to  " & Val(Form_filter_chek_sh2a.TextBox2.Text) & ")"
        Else
            s5 = ""
        End If
        ' Same rule as the cheque date: the ends are checked after conversion but inserted as
        ' trimmed text.
        If IsDate(ShamsiToMiladi(Form_filter_chek_sh2a.TextBox8.Text)) And IsDate(ShamsiToMiladi(Form_filter_chek_sh2a.TextBox29.Text)) Then
            s6 = " and ({chek_vosolshode_shercat.date_pay} in '" & Trim(Form_filter_chek_sh2a.TextBox8.Text) & "' to  '" & Trim(Form_filter_chek_sh2a.TextBox29.Text) & "')"
        Else
            s6 = ""
        End If

        ' This and the following numeric ranges use Val on each end with no comma removal, as
        ' code_bank does.
        If Trim(Form_filter_chek_sh2a.TextBox20.Text) <> "" And Trim(Form_filter_chek_sh2a.TextBox17.Text) <> "" Then
            s7 = " and ({chek_vosolshode_shercat.pay} in " & Val(Form_filter_chek_sh2a.TextBox20.Text) & " to  " & Val(Form_filter_chek_sh2a.TextBox17.Text) & ")"
        Else
            s7 = ""
        End If

        If Trim(Form_filter_chek_sh2a.TextBox30.Text) <> "" And Trim(Form_filter_chek_sh2a.TextBox14.Text) <> "" Then
            s8 = " and ({chek_vosolshode_shercat.sanad_pay} in " & Val(Form_filter_chek_sh2a.TextBox30.Text) & " to  " & Val(Form_filter_chek_sh2a.TextBox14.Text) & ")"
        Else
            s8 = ""
        End If

        If Trim(Form_filter_chek_sh2a.TextBox9.Text) <> "" And Trim(Form_filter_chek_sh2a.TextBox25.Text) <> "" Then
            's9 : sanad daryaft
            s9 = " and ({chek_vosolshode_shercat.code_daryaft} in " & Val(Form_filter_chek_sh2a.TextBox9.Text) & " to  " & Val(Form_filter_chek_sh2a.TextBox25.Text) & ")"
        Else
            s9 = ""
        End If

        If Trim(Form_filter_chek_sh2a.TextBox36.Text) <> "" And Trim(Form_filter_chek_sh2a.TextBox7.Text) <> "" Then
            's10 : sanad vosool
            s10 = " and ({chek_vosolshode_shercat.sanad_vosol} in " & Val(Form_filter_chek_sh2a.TextBox36.Text) & " to  " & Val(Form_filter_chek_sh2a.TextBox7.Text) & ")"
        Else
            s10 = ""
        End If
        ' A new report object is created on each call, and seting is run on it before its
        ' selection formula is assigned.
        Dim my_rep As New Daftare_cheke_sh_v_sh
        seting(my_rep, "", "", "", "")
        ' The salmali test is always present, so results stay within the current codesalmali even
        ' when no range is filled. For example, with codesalmali 3 and amounts 1000 to 5000 the
        ' formula becomes "{chek_vosolshode_shercat.salmali}=3 and
        ' ({chek_vosolshode_shercat.mablag} in 1000 to  5000)".
        my_rep.RecordSelectionFormula = "{chek_vosolshode_shercat.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10
        Form_gozaresh.CrystalReportViewer1.ReportSource = my_rep
        ' ShowDialog blocks until the viewer form is closed, so this method returns only after the
        ' user leaves the report.
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same rules as print_vosoly, for bounced cheques and the sh3a filter form. Here every numeric
    ''' bound, code_bank included, goes through Val.
    ''' </summary>
    Private Sub print_b()
        ' A blank on either end leaves out the amount filter; a zero lower bound still applies.
        If Trim(Form_filter_chek_sh3a.TextBox5.Text) <> "" And Trim(Form_filter_chek_sh3a.TextBox33.Text) <> "" Then
            's1:mablagh:
            s1 = " and ({chek_bargashty_shercat.mablag} in " & Val(Replace(Trim(Form_filter_chek_sh3a.TextBox5.Text), ",", "")) & " to " & Val(Replace(Trim(Form_filter_chek_sh3a.TextBox33.Text), ",", "")) & ")"
        Else
            s1 = ""
        End If
        If Trim(Form_filter_chek_sh3a.TextBox3.Text) <> "" And Trim(Form_filter_chek_sh3a.TextBox32.Text) <> "" Then
            's2 : shomare chek:
            s2 = " and ({chek_bargashty_shercat.sh_chek} in " & Val(Form_filter_chek_sh3a.TextBox3.Text) & " to  " & Val(Form_filter_chek_sh3a.TextBox32.Text) & ")"
        Else
            s2 = ""
        End If
        ' The same text comparison as in print_vosoly applies: only conversion to a date is
        ' checked, and the trimmed text is inserted.
        If IsDate(ShamsiToMiladi(Form_filter_chek_sh3a.TextBox6.Text)) And IsDate(ShamsiToMiladi(Form_filter_chek_sh3a.TextBox31.Text)) Then
            's3 : date chek:
            s3 = " and ({chek_bargashty_shercat.date_chek} in '" & Trim(Form_filter_chek_sh3a.TextBox6.Text) & "' to  '" & Trim(Form_filter_chek_sh3a.TextBox31.Text) & "')"
        Else
            s3 = ""
        End If
        If Trim(Form_filter_chek_sh3a.TextBox12.Text) <> "" And Trim(Form_filter_chek_sh3a.TextBox2.Text) <> "" Then
            ' Converted with Val, like the other numeric ranges.
            s5 = " and ({chek_bargashty_shercat.code_bank} in " & Val(Form_filter_chek_sh3a.TextBox12.Text) & " to  " & Val(Form_filter_chek_sh3a.TextBox2.Text) & ")"
        Else
            s5 = ""
        End If
        If IsDate(ShamsiToMiladi(Form_filter_chek_sh3a.TextBox8.Text)) And IsDate(ShamsiToMiladi(Form_filter_chek_sh3a.TextBox29.Text)) Then
            s6 = " and ({chek_bargashty_shercat.date_pay} in '" & Trim(Form_filter_chek_sh3a.TextBox8.Text) & "' to  '" & Trim(Form_filter_chek_sh3a.TextBox29.Text) & "')"
        Else
            s6 = ""
        End If

        If Trim(Form_filter_chek_sh3a.TextBox20.Text) <> "" And Trim(Form_filter_chek_sh3a.TextBox17.Text) <> "" Then
            s7 = " and ({chek_bargashty_shercat.pay} in " & Val(Form_filter_chek_sh3a.TextBox20.Text) & " to  " & Val(Form_filter_chek_sh3a.TextBox17.Text) & ")"
        Else
            s7 = ""
        End If

        If Trim(Form_filter_chek_sh3a.TextBox30.Text) <> "" And Trim(Form_filter_chek_sh3a.TextBox14.Text) <> "" Then
            s8 = " and ({chek_bargashty_shercat.sanad_pay} in " & Val(Form_filter_chek_sh3a.TextBox30.Text) & " to  " & Val(Form_filter_chek_sh3a.TextBox14.Text) & ")"
        Else
            s8 = ""
        End If
        If Trim(Form_filter_chek_sh3a.TextBox9.Text) <> "" And Trim(Form_filter_chek_sh3a.TextBox25.Text) <> "" Then
            's9 : sanad daryaft
            s9 = " and ({chek_bargashty_shercat.code_daryaft} in " & Val(Form_filter_chek_sh3a.TextBox9.Text) & " to  " & Val(Form_filter_chek_sh3a.TextBox25.Text) & ")"
        Else
            s9 = ""
        End If

        If Trim(Form_filter_chek_sh3a.TextBox36.Text) <> "" And Trim(Form_filter_chek_sh3a.TextBox7.Text) <> "" Then
            ' The last range filters sanad_bargasht, where print_vosoly filters sanad_vosol. The
            ' values on the filter form are read in the same way.
            s10 = " and ({chek_bargashty_shercat.sanad_bargasht} in " & Val(Form_filter_chek_sh3a.TextBox36.Text) & " to  " & Val(Form_filter_chek_sh3a.TextBox7.Text) & ")"
        Else
            s10 = ""
        End If
        Dim my_rep As New Daftare_cheke_sh_b
        seting(my_rep, "", "", "", "")
        ' The same join as in print_vosoly, with every field taken from chek_bargashty_shercat.
        my_rep.RecordSelectionFormula = "{chek_bargashty_shercat.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10
        Form_gozaresh.CrystalReportViewer1.ReportSource = my_rep
        ' This call also blocks until the viewer form is closed.
        Form_gozaresh.ShowDialog()
    End Sub

End Class
