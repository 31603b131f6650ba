' Builds a filtered report for this form from the user's entries. Keyboard handlers move focus
' through the inputs in a fixed order, and F6 from most inputs starts the report. Two date ranges
' and one numeric range default their end field to the start value. print turns each filled input
' into a Crystal selection fragment (s1..s9) and appends the fragments to a fixed base condition.
' It then shows the report modally in Form_gozaresh and releases it. Option Compare Text makes the
' ComboBox-to-Items comparisons in print ignore case.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Public Class Form_amalkard_karbar
    ''' <summary>
    ''' Selection-formula fragments; reset clears them all, and print rebuilds each fragment it uses
    ''' before building the formula, so stale values never carry over between prints.
    ''' </summary>
    Public s1, s2, s3, s4, s5, s6, s7, s8, s9 As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on Shown and from ToolStripButton4. Both combo boxes need at least one item, because
    ''' Items(0) is the "no filter" choice: print only adds a condition for Items(1) and later.
    ''' </summary>
    Private Sub reset()
        s1 = "" : s2 = "" : s3 = "" : s4 = "" : s5 = "" : s6 = "" : s7 = "" : s8 = "" : s9 = ""
        TextBox1.Clear()
        TextBox11.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        ComboBox1.Text = Trim(ComboBox1.Items(0))
        ComboBox2.Text = Trim(ComboBox2.Items(0))
        TextBox1.Focus()




    End Sub
    
    ''' <summary>
    ''' Shared by the code and range boxes so they accept only digits and Backspace; the replaced
    ''' KeyChar keeps any other character out of the text.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress
        If Not (IsNumeric(e.KeyChar)) And e.KeyChar <> vbBack Then

            e.KeyChar = ""
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Strips slashes, reads the digits as a number and re-inserts slashes, e.g. "14020115"
        ' becomes "1402/01/15" and a partial "1402011" becomes "140/20/11"; an empty box becomes
        ' "//" because # shows nothing for zero. Reapplying the format gives the same text, so the
        ' nested TextChanged settles.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, "/", "")), "####/##/##")
        ' Assigning Text moves the caret to the start, so it is put back at the end to allow
        ' continued typing.
        TextBox5.SelectionStart = Len(TextBox5.Text)
        ' The end date follows the start date until the user edits TextBox6, giving a one-day
        ' range by default.
        TextBox6.Text = TextBox5.Text
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        TextBox6.Text = Format(Val(Replace(TextBox6.Text, "/", "")), "####/##/##")
        TextBox6.SelectionStart = Len(TextBox6.Text)


    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        TextBox7.Text = Format(Val(Replace(TextBox7.Text, "/", "")), "####/##/##")
        TextBox7.SelectionStart = Len(TextBox7.Text)
        ' Same default as the first range: the end of the second range copies its start.
        TextBox8.Text = TextBox7.Text
        

    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        TextBox8.Text = Format(Val(Replace(TextBox8.Text, "/", "")), "####/##/##")
        TextBox8.SelectionStart = Len(TextBox8.Text)


    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter walks the fields in order TextBox1, ComboBox1, TextBox3, TextBox4, TextBox5,
        ' TextBox6, ComboBox2, TextBox7, TextBox8, TextBox11 and then the print button; Up goes
        ' back one step.
        If e.KeyCode = Keys.Enter Then
            ComboBox1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_karbar.ShowDialog()
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ComboBox1.Focus()
        End If
    End Sub
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox4.Focus()
        End If
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox5.Focus()
        End If
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox4.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox6.Focus()
        End If
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox5.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            ComboBox2.Focus()
        End If
    End Sub
    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox6.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox7.Focus()
        End If
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox2.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            TextBox8.Focus()
        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox7.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            TextBox11.Focus()
        End If
    End Sub

    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox8.Focus()
        End If
        ' Selecting a ToolStrip item needs its strip to be the active control first, so the
        ' navigator is activated before the print button is selected.
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            PrintToolStripButton.Select()

        End If
    End Sub

    Private Sub Form_amalkard_karbar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        reset()
    End Sub
    Private Sub print()
        ' Val turns the code into a number, so a non-numeric leftover becomes 0 and the condition
        ' is unquoted.
        If Trim(TextBox1.Text) <> "" Then s1 = " and {g_karbaran.code_k}=" & Val(TextBox1.Text) & "" Else s1 = ""
        ' Single quotes are doubled so a name containing an apostrophe does not end the formula
        ' string early.
        If Trim(TextBox2.Text) <> "" Then s2 = " and {g_karbaran.name_k}='" & Replace(Trim(TextBox2.Text), "'", "''") & "'" Else s2 = ""
        ' Only the second combo item adds a filter; Items(0) or any other text leaves s3 empty.
        If Trim(ComboBox1.Text) = Trim(ComboBox1.Items(1)) Then s3 = " and {g_karbaran.noe_m}='خرید'" Else s3 = ""
        ' Crystal's "in a to b" includes both ends; the range is applied only when both boxes are
        ' filled.
        If Trim(TextBox3.Text) <> "" And Trim(TextBox4.Text) <> "" Then s4 = " and {g_karbaran.sh_m_as} in " & Trim(TextBox3.Text) & " to " & Trim(TextBox4.Text) & "" Else s4 = ""
        ' Both dates must convert to a valid date, or the range is dropped. The comparison itself
        ' uses the formatted text, so it relies on the fixed yyyy/mm/dd width: "1402/01/15" sorts
        ' before "1402/02/01".
        If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextBox5.Text))) And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextBox6.Text))) Then
            s5 = " and {g_karbaran.date_m_as} in '" & Trim(TextBox5.Text) & "' to '" & Trim(TextBox6.Text) & "'"
        Else : s5 = ""
        End If
        ' The combo's position picks a fixed action value: Items(1) through Items(7) each map to
        ' one value, and Items(0) or unmatched text adds no action filter.
        If Trim(ComboBox2.Text) = Trim(ComboBox2.Items(1)) Then
            s6 = " and {g_karbaran.amal}='ايجاد'"
        ElseIf Trim(ComboBox2.Text) = Trim(ComboBox2.Items(2)) Then
            s6 = " and {g_karbaran.amal}='مشاهده'"
        ElseIf Trim(ComboBox2.Text) = Trim(ComboBox2.Items(3)) Then
            s6 = " and {g_karbaran.amal}='حذف'"
        ElseIf Trim(ComboBox2.Text) = Trim(ComboBox2.Items(4)) Then
            s6 = " and {g_karbaran.amal}='ويرايش'"
        ElseIf Trim(ComboBox2.Text) = Trim(ComboBox2.Items(5)) Then
            s6 = " and {g_karbaran.amal}='چاپ'"

        ElseIf Trim(ComboBox2.Text) = Trim(ComboBox2.Items(6)) Then
            s6 = " and {g_karbaran.amal}='درج سند'"
        ElseIf Trim(ComboBox2.Text) = Trim(ComboBox2.Items(7)) Then
            s6 = " and " & ClsFunction.toPersianSQL(" {g_karbaran.amal}='شماره گذاری مجدد' ")
        Else
            s6 = ""
        End If
        If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextBox7.Text))) And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextBox8.Text))) Then
            s7 = " and ({g_karbaran.date_amal_as} in '" & Trim(TextBox7.Text) & "' to '" & Trim(TextBox8.Text) & "') "
        Else : s7 = ""
        End If

        ' Wrapping the text in * makes the like condition match it anywhere in the field.
        If Trim(TextBox11.Text) <> "" Then s8 = " and {g_karbaran.sharh_amal} like '*" & Replace(Trim(TextBox11.Text), "'", "''") & "*'" Else s8 = ""
        Dim rapo As New g_karbaran
        rep_set.seting(rapo)
        rapo.SetParameterValue("tarikh", date_roze)
        rapo.SetParameterValue("salmali", salmali)
        rapo.SetParameterValue("name_sh", name_shercat)
        ' Only when NoeMali is 3 does the report get the four names joined on separate lines;
        ' otherwise that parameter is blank.
        If NoeMali = 3 Then
            rapo.SetParameterValue("moshakhasat", name_a + Environment.NewLine + name_sh + Environment.NewLine + name_b + Environment.NewLine + name_da)
        Else
            rapo.SetParameterValue("moshakhasat", "")
        End If
        ' The base conditions always restrict rows to a positive code_k and to the current
        ' code_da, code_dy and id_salmali. The id_salmali value is unquoted, so it is compared as
        ' a number. The optional fragments are then appended, each starting with " and".
        rapo.RecordSelectionFormula = "{g_karbaran.code_k} > 0   and {g_karbaran.code_da}='" & Trim(code_da) & "' and   {g_karbaran.code_dy}='" & _
                                        Trim(code_dy) & "'  and {g_karbaran.salmali}=" & Trim(id_salmali) & s1 & s3 & s4 & s5 & s6 & s7 & s8 & s9

        ' ShowDialog blocks until the viewer closes. The viewer's source is cleared before the
        ' report is closed and disposed, so the viewer never keeps a disposed report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rapo
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rapo.Close()
        rapo.Dispose()
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        print()
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

        TextBox4.Text = TextBox3.Text
    End Sub

    ''' <summary>
    ''' F6 prints from any listed text box or the navigator; the combo boxes get F6 through their
    ''' own KeyUp handlers further down.
    ''' </summary>
    Private Sub TextBox11_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyUp, BindingNavigator1.KeyUp, TextBox1.KeyUp, TextBox8.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, TextBox7.KeyUp, TextBox6.KeyUp, TextBox5.KeyUp, TextBox4.KeyUp
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub
    Private Sub ComboBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub
    ''' <summary>
    ''' TextBox2 cannot be edited: entering it sends focus straight to Button1.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter

        Me.ActiveControl = Button1
    End Sub
    ''' <summary>
    ''' Typing into either combo box is suppressed, so its text changes only by picking an item or
    ''' by Delete. This keeps the text equal to one of the Items that print compares against.
    ''' </summary>
    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress, ComboBox2.KeyPress
        e.KeyChar = ""

    End Sub

    Private Sub ComboBox1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        ' Delete puts the combo back to its "no filter" first item.
        If e.KeyCode = Keys.Delete Then
            ComboBox1.Text = Trim(ComboBox1.Items(0))

        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub ComboBox2_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox2.Text = Trim(ComboBox2.Items(0))

        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        reset()

    End Sub

    ''' <summary>
    ''' The help page path is built from buffer and Form_Main_mali_a1.Helpe_Name. Any failure to
    ''' start the process is caught and ignored, so a missing page shows no error.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page2792.htm")

        Catch ex As Exception

        End Try

    End Sub

    
End Class
