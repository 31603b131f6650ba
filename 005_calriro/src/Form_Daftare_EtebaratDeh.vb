' Builds and checks the filters for a report over the records in sanad1 for the current scope: a
' code_s number range or a date_s range, plus an account chosen through selection dialogs. The
' scope comes from the global code_a, code_sh, code_b, code_da, code_dy and id_salmali values.
' Viewing (nomayash), printing (print) and the second print (print2) all follow the same order of
' steps. First a budje_date row with sabt_mosavab set must exist, then an account must be chosen,
' then the filter fragments s1 and s2 are rebuilt. Matching rows with sabt_m <> 1 lead to a choice
' between opening Form_sabt_asnad_koli or going on to Form_Show_Daftare_EtebaratDeh. Option
' Compare Text makes the string comparisons below, including the check against ComboBox1's fifth
' item, ignore case.
Option Compare Text
Imports calriro.modPublic
Public Class Form_Daftare_EtebaratDeh
    ''' <summary>
    ''' Holds the number-range fragment appended to the sanad1 query, either empty or of the form "
    ''' and ((code_s between A and B) )"; each run rebuilds it, and s2 holds the date fragment in
    ''' the same way.
    ''' </summary>
    Public s1 As String
    Public s2 As String
    Public s3 As String
    Public s4 As String
    Public s5 As String
    ''' <summary>
    ''' These counters and cm1 to cm3 are zeroed both by reset and whenever ComboBox1's text
    ''' changes.
    ''' </summary>
    Public g As Integer
    Public z As Integer
    Public cm1 As Integer
    Public cm2 As Integer
    Public cm3 As Integer

    ''' <summary>
    ''' Reused by each view or print run to hold the sanad1 rows in range whose sabt_m is not 1.
    ''' </summary>
    Dim dt1 As New DataTable
    ''' <summary>
    ''' Set to 1 only while one of the account selection dialogs is open modally, and back to 0 once
    ''' it closes or the form is shown or reset.
    ''' </summary>
    Public noe As Integer = 0
    ''' <summary>
    ''' Account code parts; ButtonX1 turns them into a sanad2 filter only when code_g is above 0.
    ''' reset and ComboBox1_TextChanged zero code_g, code_k, code_m and code_t, but not code_t2.
    ''' </summary>
    Public code_g As Integer
    Public code_k As Integer
    Public code_m As Integer
    Public code_t As Integer
    Public code_t2 As Integer
    ''' <summary>
    ''' Runs the view: it validates the budget and the account, builds s1 and s2, checks for rows
    ''' with sabt_m &lt;&gt; 1 and then opens either the entry form or the report form modally. The
    ''' outer Try ends the run with no message on any exception.
    ''' </summary>
    Private Sub nomayash()
        Try
            Dim dt6_t3_cheched As New DataTable
            ' Loads the budje_date row for the current scope. Here salmali is compared with
            ' Val(id_salmali), unquoted.
            dt6_t3_cheched = objDbfunctions.FunQry(" select * from budje_date where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            If dt6_t3_cheched.Rows.Count < 0 Then Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
            Try
                ' With no matching row, Rows(0) throws, and the Catch shows the same message. An
                ' empty result therefore stops the run just as sabt_mosavab = False does.
                If dt6_t3_cheched.Rows(0).Item("sabt_mosavab") = False Then Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
            Catch ex1 As Exception
                Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Which boxes count as a chosen account depends on NoeMali: for 5 only TextBox6
            ' counts, otherwise either TextBoxX2 or TextBox6 does.
            If NoeMali <> 5 Then
                Try
                    ' A missing account is accepted only when the combo shows the fifth item. If
                    ' the list has fewer than five items, Items(4) throws and the Catch repeats
                    ' the test without the exception. For example, in the four-item list, every
                    ' run with both boxes empty is stopped.
                    If Trim(TextBoxX2.Text) = "" And Trim(TextBox6.Text) = "" And Trim(ComboBox1.Text) <> Trim(ComboBox1.Items(4).ToString) Then
                        Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
                    End If
                Catch ex As Exception
                    If Trim(TextBoxX2.Text) = "" And Trim(TextBox6.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
                    End If
                End Try
            Else
                If Trim(TextBox6.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
                End If
            End If

            ' Both boxes must be non-empty. Val turns the text into a number, so "12" and "40"
            ' give " and ((code_s between 12 and 40) )", and text that is not numeric gives 0.
            If Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "" Then
                s1 = " and ((code_s between " & Val(TextBox1.Text) & " and " & Val(TextBox2.Text) & ") )"
            Else
                s1 = ""
            End If

            ' The boxes are only converted to test them. What goes into the query is the trimmed
            ' text as typed, with single quotes doubled, so date_s is compared against that text
            ' form.
            If IsDate(SFrm_salmali.ShamsiToMiladi(TextBox3.Text)) And IsDate(SFrm_salmali.ShamsiToMiladi(TextBox4.Text)) Then
                s2 = " and(( date_s between '" & Replace(Trim(TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(TextBox4.Text), "'", "''") & "') )"
            Else
                s2 = ""
            End If

            ' The query joins the salmali test, the optional s1 and s2 fragments, the sabt_m <> 1
            ' test and the scope codes, in that order. Each fragment starts with " and" so that it
            ' can follow salmali directly.
            dt1 = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali) & "" & (s1) & "" & (s2) & " and sabt_m <> 1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then

                ' Answering Yes opens Form_sabt_asnad_koli modally and the report is not shown in
                ' this run. No goes straight on to the report.
                If (Pmsgbox.ShowMessage(1, "برخی اسناد ثبت نشده است ، آیا می خواهید ثبت شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes) Then
                    Form_sabt_asnad_koli.ShowDialog()
                Else
                    Form_Show_Daftare_EtebaratDeh.ShowDialog()
                End If

            Else
                Form_Show_Daftare_EtebaratDeh.ShowDialog()
            End If

        Catch ex As Exception

        End Try


    End Sub
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        nomayash()
    End Sub

    ''' <summary>
    ''' ShowDialog blocks, so noe stays 1 exactly as long as Form_entakhab_hasab1a is open.
    ''' </summary>
    Private Sub ButtonX5_Click(sender As System.Object, e As System.EventArgs) Handles ButtonX5.Click
        noe = 1
        Form_entakhab_hasab1a.ShowDialog()
        noe = 0
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Typing a start date copies it into the end box, so a single-day range needs no second entry.
    ''' Any code that sets both boxes must set TextBox3 first, or the copy overwrites TextBox4.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox4.Text = TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub



    ''' <summary>
    ''' Switches to number-range mode and clears the date boxes. It then prefills the range with the
    ''' min and max code_s for the current scope. Setting TextBox1 copies into TextBox2 before the
    ''' max query overwrites it, and a failed query leaves whatever was set up to that point.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try


            If RadioButton1.Checked = True Then

                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox3.Text = ""
                TextBox4.Text = ""
                Try
                    TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                    TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                Catch ex As Exception

                End Try
                ' Focus and selection let the user type over the prefilled start number straight
                ' away.
                Me.ActiveControl = TextBox1
                TextBox1.SelectAll()
            End If


        Catch ex1 As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirror of RadioButton1_CheckedChanged for date mode. It clears the number boxes and prefills
    ''' min and max date_s, with the TextBox3-then-TextBox4 order that the copy handler needs.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            Try
                TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try

            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Entering TextBox5 or TextBox6 moves focus to Button1, so these boxes cannot be typed into
    ''' here; they are filled by other code.
    ''' </summary>
    Private Sub TextBoxX5_Enter(sender As System.Object, e As System.EventArgs) Handles TextBox6.Enter, TextBox5.Enter
        Me.ActiveControl = Button1
    End Sub
    ''' <summary>
    ''' Returns the form to its starting state: no account, the first category and number-range mode
    ''' with freshly queried bounds.
    ''' </summary>
    Private Sub reset()
        code_g = 0
        code_k = 0
        code_m = 0
        code_t = 0
        ' Assigning the text also raises ComboBox1_TextChanged, which clears the same account
        ' fields a second time.
        ComboBox1.Text = Trim(ComboBox1.Items(0))
        TextBox5.Clear()
        TextBox6.Clear()
        g = 0
        z = 0
        cm1 = 0
        cm2 = 0
        cm3 = 0
        TextBoxX1.Clear()
        TextBoxX2.Clear()

        ' RadioButton2 is checked first so that checking RadioButton1 is a real state change when
        ' the two share a container. RadioButton1's handler then reruns and refills the number
        ' range even if it was already checked.
        RadioButton2.Checked = True
        RadioButton1.Checked = True
        TextBox1.SelectAll()
    End Sub
    ''' <summary>
    ''' Rebuilds the category list from NoeMali and salmali, then resets. For any NoeMali other than
    ''' 1, 3 or 5 the list is left as it was. The 1399 and 1402 thresholds choose between a
    ''' five-item list and a four-item list, which decides whether the Items(4) checks use their
    ''' Catch path.
    ''' </summary>
    Private Sub Form_Daftare_Etebarat_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        noe = 0

        If NoeMali = 5 Then
            ComboBox1.Items.Clear()

            ComboBox1.Items.Add("درآمد ")
            ComboBox1.Items.Add("وظیفه خدمات اداری")
        End If
        If NoeMali = 1 Then

            ComboBox1.Items.Clear()
            If salmali < 1399 Then
                ComboBox1.Items.Add("درآمد ")
                ComboBox1.Items.Add("وظیفه خدمات اداری ")
                ComboBox1.Items.Add("وظیفه خدمات شهری ")
                ComboBox1.Items.Add("وظیفه خدمات عمرانی ")
                ComboBox1.Items.Add("هزینه ")

            Else
                ComboBox1.Items.Add("درآمد ")
                ComboBox1.Items.Add("هزینه ")
                ComboBox1.Items.Add("تملک دارایی های سرمایه ای ")
                ComboBox1.Items.Add("تملک دارایی های مالی ")
            End If

        End If
        If NoeMali = 3 Then

            ComboBox1.Items.Clear()
            If salmali < 1402 Then
                ComboBox1.Items.Add("درآمد ")
                ComboBox1.Items.Add("وظیفه خدمات اداری ")
                ComboBox1.Items.Add("وظیفه خدمات روستایی ")
                ComboBox1.Items.Add("وظیفه خدمات عمرانی ")
                ComboBox1.Items.Add("هزینه ")

            Else
                ComboBox1.Items.Add("درآمد ")
                ComboBox1.Items.Add("هزینه ")
                ComboBox1.Items.Add("تملک دارایی های سرمایه ای ")
                ComboBox1.Items.Add("تملک دارایی های مالی ")
            End If

        End If

        reset()
    End Sub

    Private Sub ComboBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Blanking every typed character means the category can only be changed through the list,
        ' Delete, or code.
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Delete restores the first category, which through the TextChanged handler also
            ' clears the chosen account.
            ComboBox1.Text = Trim(ComboBox1.Items(0))
        End If

        ' F9 runs the view and F6 the print, the same keys handled by the shared KeyUp handlers
        ' below.
        If e.KeyCode = Keys.F9 Then
            nomayash()
            Exit Sub
        End If
        If e.KeyCode = Keys.F6 Then
            print()
            Exit Sub
        End If
    End Sub


    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox2.Text = TextBox1.Text
    End Sub


    ''' <summary>
    ''' Same checks and query as nomayash, but it ends in the report form's print method instead of
    ''' showing it. There is no outer Try here, so an exception after the budget check reaches the
    ''' caller.
    ''' </summary>
    Private Sub print()

        Dim dt6_t3_cheched As New DataTable
        dt6_t3_cheched = objDbfunctions.FunQry(" select * from budje_date where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        ' As in nomayash, a missing budje_date row is caught by the Rows(0) access in the Try
        ' below, which shows the same message and exits.
        If dt6_t3_cheched.Rows.Count < 0 Then Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        Try
            If dt6_t3_cheched.Rows(0).Item("sabt_mosavab") = False Then Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        If NoeMali <> 5 Then
            Try
                If Trim(TextBoxX2.Text) = "" And Trim(TextBox6.Text) = "" And Trim(ComboBox1.Text) <> Trim(ComboBox1.Items(4).ToString) Then
                    Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
                End If
            Catch ex As Exception
                If Trim(TextBoxX2.Text) = "" And Trim(TextBox6.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
                End If

            End Try
        Else

            If Trim(TextBox6.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
            End If
        End If

        If Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "" Then
            s1 = " and ((code_s between " & Val(TextBox1.Text) & " and " & Val(TextBox2.Text) & ") )"
        Else
            s1 = ""
        End If

        If IsDate(SFrm_salmali.ShamsiToMiladi(TextBox3.Text)) And IsDate(SFrm_salmali.ShamsiToMiladi(TextBox4.Text)) Then
            s2 = " and(( date_s between '" & Replace(Trim(TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(TextBox4.Text), "'", "''") & "') )"
        Else
            s2 = ""
        End If

        dt1 = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali) & "" & (s1) & "" & (s2) & " and sabt_m <> 1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then

            If (Pmsgbox.ShowMessage(1, "برخی اسناد ثبت نشده است ، آیا می خواهید ثبت شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes) Then
                Form_sabt_asnad_koli.ShowDialog()
            Else
                ' Reached when the user declines to open the entry form or no unmarked rows were
                ' found.
                Form_Show_Daftare_EtebaratDeh.print()
            End If

        Else
            Form_Show_Daftare_EtebaratDeh.print()
        End If

    End Sub

    Private Sub PrintToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' One handler covers the text boxes, the radio buttons, the toolbar and ButtonX5, so F9 and F6
    ''' work wherever focus is.
    ''' </summary>
    Private Sub TextBox1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp, TextBox6.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, TextBox4.KeyUp, RadioButton2.KeyUp, RadioButton1.KeyUp, BindingNavigator1.KeyUp, ButtonX5.KeyUp


        If e.KeyCode = Keys.F9 Then
            nomayash()
            Exit Sub
        End If
        If e.KeyCode = Keys.F6 Then
            print()
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Changing the category discards the chosen account and its code parts, so an account picked
    ''' under another category is not carried into the next run.
    ''' </summary>
    Private Sub ComboBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.TextChanged
        code_g = 0
        code_k = 0
        code_m = 0
        code_t = 0
        TextBox5.Clear()
        TextBox6.Clear()
        g = 0
        z = 0
        cm1 = 0
        cm2 = 0
        cm3 = 0
        TextBoxX1.Clear()
        TextBoxX2.Clear()
    End Sub


    Private Sub TextBox1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter hands focus to the toolbar and selects ToolStripButton3, the view button, so keyboard
    ''' entry can go from the range straight to running the view. Up returns to the start box.
    ''' </summary>
    Private Sub TextBox2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    Private Sub TextBox3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox4.Focus()
        End If
    End Sub

    Private Sub TextBox4_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    Private Sub ComboBox1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown

    End Sub

    ''' <summary>
    ''' Accepts digits and backspace (character code 8) only; any other typed key is blanked.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox1.KeyPress

        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then e.KeyChar = ""
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Button1 receives focus from TextBox5 and TextBox6, so it needs its own F9 and F6 handling.
    ''' </summary>
    Private Sub Button1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyUp

        If e.KeyCode = Keys.F9 Then
            nomayash()
            Exit Sub
        End If
        If e.KeyCode = Keys.F6 Then
            print()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Clears noe and the whole form through reset, the same state as after Shown.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        noe = 0
        reset()
    End Sub

    Private Sub HelpToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripButton.Click

        Try


            ' Opens a help page whose path is built from buffer and Form_Main_mali_a1.Helpe_Name.
            ' If the start fails, nothing is shown.
            Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page3474.htm")



        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click
        print2()
    End Sub
    ''' <summary>
    ''' Third copy of the view and print flow, ending in the report form's print2 method. Like
    ''' print, it has no outer Try after the budget check.
    ''' </summary>
    Private Sub print2()

        Dim dt6_t3_cheched As New DataTable
        dt6_t3_cheched = objDbfunctions.FunQry(" select * from budje_date where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        If dt6_t3_cheched.Rows.Count < 0 Then Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        Try
            If dt6_t3_cheched.Rows(0).Item("sabt_mosavab") = False Then Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        If NoeMali <> 5 Then
            Try
                If Trim(TextBoxX2.Text) = "" And Trim(TextBox6.Text) = "" And Trim(ComboBox1.Text) <> Trim(ComboBox1.Items(4).ToString) Then
                    Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
                End If
            Catch ex As Exception
                If Trim(TextBoxX2.Text) = "" And Trim(TextBox6.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
                End If

            End Try
        Else

            If Trim(TextBox6.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
            End If
        End If

        If Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "" Then
            s1 = " and ((code_s between " & Val(TextBox1.Text) & " and " & Val(TextBox2.Text) & ") )"
        Else
            s1 = ""
        End If

        If IsDate(SFrm_salmali.ShamsiToMiladi(TextBox3.Text)) And IsDate(SFrm_salmali.ShamsiToMiladi(TextBox4.Text)) Then
            s2 = " and(( date_s between '" & Replace(Trim(TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(TextBox4.Text), "'", "''") & "') )"
        Else
            s2 = ""
        End If

        dt1 = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali) & "" & (s1) & "" & (s2) & " and sabt_m <> 1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then

            If (Pmsgbox.ShowMessage(1, "برخی اسناد ثبت نشده است ، آیا می خواهید ثبت شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes) Then
                Form_sabt_asnad_koli.ShowDialog()
            Else
                Form_Show_Daftare_EtebaratDeh.print2()
            End If

        Else
            Form_Show_Daftare_EtebaratDeh.print2()
        End If
    End Sub

    ''' <summary>
    ''' Narrows Form_entakhab_hasab_vabaste1 to the account already chosen by passing a sanad2
    ''' condition in shart. For example, code_g 3 gives "and (sanad2.code_g='3' and ...)". shart is
    ''' cleared after the modal dialog closes, so the next opening with code_g at 0 is unfiltered.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonX1.Click
        noe = 1
        If code_g > 0 Then
            Form_entakhab_hasab_vabaste1.shart = "and (sanad2.code_g='" & code_g & "' and sanad2.code_k='" & code_k & "' and  sanad2.code_m='" & code_m & "' and  sanad2.code_t='" & code_t & "' and sanad2.code_t2='" & code_t2 & "' )"
        End If
        Form_entakhab_hasab_vabaste1.ShowDialog()
        Form_entakhab_hasab_vabaste1.shart = ""
        noe = 0
    End Sub
End Class
