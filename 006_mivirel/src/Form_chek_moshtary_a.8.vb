' Lets the user drill down from grid cells, reset filters, check Shamsi dates and print a filtered
' Crystal Reports list. The menu handler reads the current cell of the grid on the selected tab
' and, depending on its column, passes the cell's number to one of three detail forms shown
' modally. Each reset button clears a filter form and reloads one grid; the last one also blanks
' the shared s1–s17 fragments. print_n_s reads range and text boxes from one filter form, uses
' ShamsiToMiladi only to validate date bounds, joins s1–s9 after a fixed salmali condition, and
' shows the report in Form_gozaresh.
Imports Janus.Windows.GridEX
Imports System.Globalization
Imports Chekad.modPublic
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

#Region "define"





#End Region

    ''' <summary>
    ''' Runs three independent Try blocks in turn: the first opens Form_sanada (or Form_daryaft_a on
    ''' tab 4, column 14), the second opens Form_daryaft_a, and the third opens Form_pardakhta. The
    ''' link columns differ per tab, so moving a grid column means updating the matching index here.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Any exception, such as no current cell or a cell whose Value is Nothing, is swallowed,
        ' so that block simply does nothing for the click.
        Try
            If Trim(TabControl1.SelectedTab.Name) = "TabItem1" Then
                ' The Val test skips blank and zero cells, because a DBNull value's ToString gives
                ' an empty string and Val of that is 0. Trim(Val(...)) turns the number back into
                ' plain text, so a cell reading "1250.00" is sent as "1250".
                If DataGridView1.CurrentCell.ColumnIndex = 11 And Not Val(DataGridView1.CurrentCell.Value.ToString) = 0 Then

                    Form_sanada.TextBox1.Text = Trim(Val(DataGridView1.CurrentCell.Value.ToString))

                    Form_sanada.TextBox1.SelectAll()
                    ' Form_sanada is opened only when it is not already visible, because
                    ' ShowDialog on a form that is already shown raises an error. The other forms
                    ' below call ShowDialog unconditionally.
                    If Not Form_sanada.Visible Then
                        Form_sanada.ShowDialog()
                    End If
                End If
            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem2" Then

                If (DataGridView2.CurrentCell.ColumnIndex = 13 Or DataGridView2.CurrentCell.ColumnIndex = 14) And Not Val(DataGridView2.CurrentCell.Value.ToString) = 0 Then
                    Form_sanada.TextBox1.Text = Trim(Val(DataGridView2.CurrentCell.Value.ToString))
                    Form_sanada.TextBox1.SelectAll()
                    If Not Form_sanada.Visible Then
                        Form_sanada.ShowDialog()
                    End If
                End If
            End If
            ' Tab 3 reads DataGridView4 and tab 4 reads DataGridView3, so tab names and grid
            ' numbers do not line up.
            If Trim(TabControl1.SelectedTab.Name) = "TabItem3" Then

                If (DataGridView4.CurrentCell.ColumnIndex = 13 Or DataGridView4.CurrentCell.ColumnIndex = 15) And Not Val(DataGridView4.CurrentCell.Value.ToString) = 0 Then
                    Form_sanada.TextBox1.Text = Trim(Val(DataGridView4.CurrentCell.Value.ToString))
                    Form_sanada.TextBox1.SelectAll()
                    If Not Form_sanada.Visible Then
                        Form_sanada.ShowDialog()
                    End If
                End If
            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem4" Then

                If (DataGridView3.CurrentCell.ColumnIndex = 15 Or DataGridView3.CurrentCell.ColumnIndex = 16 Or DataGridView3.CurrentCell.ColumnIndex = 17 Or DataGridView3.CurrentCell.ColumnIndex = 18) And Not Val(DataGridView3.CurrentCell.Value.ToString) = 0 Then
                    Form_sanada.TextBox1.Text = Trim(Val(DataGridView3.CurrentCell.Value.ToString))
                    Form_sanada.TextBox1.SelectAll()
                    If Not Form_sanada.Visible Then
                        Form_sanada.ShowDialog()
                    End If
                End If

                ' Column 14 on this tab opens Form_daryaft_a with no zero check, so a blank cell
                ' still opens it with "0".
                If DataGridView3.CurrentCell.ColumnIndex = 14 Then
                    Form_daryaft_a.TextBox1.Text = Trim(Val(DataGridView3.CurrentCell.Value.ToString))
                    Form_daryaft_a.TextBox1.SelectAll()
                    If Not Form_daryaft_a.Visible Then
                        Form_daryaft_a.ShowDialog()
                    End If

                End If

            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem5" Then

                If (DataGridView5.CurrentCell.ColumnIndex = 15 Or DataGridView5.CurrentCell.ColumnIndex = 17 Or DataGridView5.CurrentCell.ColumnIndex = 18 Or DataGridView5.CurrentCell.ColumnIndex = 19) And Not Val(DataGridView5.CurrentCell.Value.ToString) = 0 Then
                    Form_sanada.TextBox1.Text = Trim(Val(DataGridView5.CurrentCell.Value.ToString))
                    Form_sanada.TextBox1.SelectAll()
                    If Not Form_sanada.Visible Then
                        Form_sanada.ShowDialog()
                    End If
                End If
            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem6" Then

                If (DataGridView6.CurrentCell.ColumnIndex = 14 Or DataGridView6.CurrentCell.ColumnIndex = 16 Or DataGridView6.CurrentCell.ColumnIndex = 17 Or DataGridView6.CurrentCell.ColumnIndex = 18 Or DataGridView6.CurrentCell.ColumnIndex = 19 Or DataGridView6.CurrentCell.ColumnIndex = 20) And Not Val(DataGridView6.CurrentCell.Value.ToString) = 0 Then


                    Form_sanada.TextBox1.Text = Trim(Val(DataGridView6.CurrentCell.Value.ToString))
                    Form_sanada.TextBox1.SelectAll()
                    If Not Form_sanada.Visible Then
                        Form_sanada.ShowDialog()
                    End If
                End If

            End If
        Catch ex As Exception

        End Try

        '----------
        Try
            ' This block has its own Try, so a failure in the first block does not stop it. Here
            ' Val's Double is assigned to Text by implicit conversion, without Trim.
            If Trim(TabControl1.SelectedTab.Name) = "TabItem1" Then
                If DataGridView1.CurrentCell.ColumnIndex = 10 And Not Val(DataGridView1.CurrentCell.Value.ToString) = 0 Then

                    Form_daryaft_a.TextBox1.Text = Val(DataGridView1.CurrentCell.Value.ToString)
                    Form_daryaft_a.ShowDialog()
                End If
            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem2" Then
                If DataGridView2.CurrentCell.ColumnIndex = 12 And Not Val(DataGridView2.CurrentCell.Value.ToString) = 0 Then

                    Form_daryaft_a.TextBox1.Text = Val(DataGridView2.CurrentCell.Value.ToString)
                    Form_daryaft_a.ShowDialog()
                End If
            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem3" Then
                If DataGridView4.CurrentCell.ColumnIndex = 12 And Not Val(DataGridView4.CurrentCell.Value.ToString) = 0 Then

                    Form_daryaft_a.TextBox1.Text = Val(DataGridView4.CurrentCell.Value.ToString)
                    Form_daryaft_a.ShowDialog()
                End If
            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem4" Then
                If DataGridView4.CurrentCell.ColumnIndex = 12 And Not Val(DataGridView4.CurrentCell.Value.ToString) = 0 Then

                    Form_daryaft_a.TextBox1.Text = Val(DataGridView4.CurrentCell.Value.ToString)
                    Form_daryaft_a.ShowDialog()
                End If

            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem5" Then
                If DataGridView5.CurrentCell.ColumnIndex = 14 And Not Val(DataGridView5.CurrentCell.Value.ToString) = 0 Then

                    Form_daryaft_a.TextBox1.Text = Val(DataGridView5.CurrentCell.Value.ToString)
                    Form_daryaft_a.ShowDialog()
                End If

            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem6" Then
                If DataGridView6.CurrentCell.ColumnIndex = 13 And Not Val(DataGridView6.CurrentCell.Value.ToString) = 0 Then

                    Form_daryaft_a.TextBox1.Text = Val(DataGridView6.CurrentCell.Value.ToString)
                    Form_daryaft_a.ShowDialog()
                End If

            End If

        Catch ex As Exception

        End Try
        ' Payment links exist only on tabs 3, 5 and 6.
        Try
            If Trim(TabControl1.SelectedTab.Name) = "TabItem3" Then
                If DataGridView4.CurrentCell.ColumnIndex = 14 And Not Val(DataGridView4.CurrentCell.Value.ToString) = 0 Then

                    Form_pardakhta.TextBox1.Text = Val(DataGridView4.CurrentCell.Value.ToString)
                    Form_pardakhta.ShowDialog()
                End If
            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem5" Then
                If DataGridView5.CurrentCell.ColumnIndex = 16 And Not Val(DataGridView5.CurrentCell.Value.ToString) = 0 Then

                    Form_pardakhta.TextBox1.Text = Val(DataGridView5.CurrentCell.Value.ToString)
                    Form_pardakhta.ShowDialog()
                End If
            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem6" Then
                If DataGridView6.CurrentCell.ColumnIndex = 15 And Not Val(DataGridView6.CurrentCell.Value.ToString) = 0 Then

                    Form_pardakhta.TextBox1.Text = Val(DataGridView6.CurrentCell.Value.ToString)
                    Form_pardakhta.ShowDialog()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each reset button calls the filter form's clearing routine, hazf or hasf as named on that
    ''' form, and then reloads one grid. Button47 and Button50 both clear Form_filter_check_b_m_a
    ''' but reload different grids.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        Form_filter_check_n_s_ma.hazf()
        datag1_show()
    End Sub

    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        Form_filter_check_b_m_a.hasf()
        datag2_show()
    End Sub

    Private Sub Button48_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        Form_filter_check_v_ma.hazf()
        datag4_show()
    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        Form_filter_check_vo_ma.hasf()
        datag3_show()
    End Sub

    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        Form_filter_check_b_m_a.hasf()
        datag5_show()
    End Sub

    ''' <summary>
    ''' Blanks the shared fragments s1–s17 before clearing Form_filter_check_m_ka and reloading
    ''' DataGridView6, so no condition from an earlier filter stays in them.
    ''' </summary>
    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        s1 = ""
        s2 = ""
        s3 = ""  'seri
        s3 = ""
        s4 = ""
        s5 = "" 'bank
        s6 = "" ' sh_jari
        s7 = "" 'date_d
        s8 = "" 'dary
        s9 = ""
        s10 = ""
        s12 = ""
        s13 = ""
        s14 = "" 'sh-chek
        s15 = ""
        s16 = ""
        s17 = ""
        s11 = ""  'mablagh

        Form_filter_check_m_ka.hazf()
        datag6_show()

    End Sub
    ''' <summary>
    ''' Returns the Gregorian short-date string, in the current culture's format, for a Shamsi date
    ''' written exactly as yyyy/MM/dd, for example "1402/01/15". Any other input returns the string
    ''' "0".
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' Slashes are removed before the numeric test, so "1402/01/15" is tested as 14020115 and
        ' any letters fail here.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then Return 0

        Try
            ' Only the zero-padded 10-character form is accepted, because the parts are cut at
            ' fixed offsets 0, 5 and 8; "1402/1/5" is rejected.
            If ShamsiDate.Length <> 10 Then Return 0

            Dim PC As New System.Globalization.PersianCalendar
            ' The substrings become integers by implicit conversion. An out-of-range month or day,
            ' such as "1402/13/01", makes ToDateTime throw, and the Catch turns that into "0".
            Dim dtDateTime As Date = PC.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, PersianCalendar.PersianEra)
            Return dtDateTime.ToShortDateString()
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Builds each filter condition from Form_filter_check_n_s_ma into the shared s1–s9 and prints
    ''' Daftare_cheke_m_sandog limited to those records. Ranges use Crystal's "in a to b" form:
    ''' cheque-number boxes of 100 and 200 give " and ({chek_nazde_sandog.sh_chek} in 100 to 200)".
    ''' </summary>
    Private Sub print_n_s()
        ' Commas are stripped before Val, so "1,500,000" becomes 1500000. The range is added when
        ' both boxes are filled in, so a range starting at 0 still limits the amounts.
        If Not Trim(Form_filter_check_n_s_ma.TextBox5.Text) = "" And Not Trim(Form_filter_check_n_s_ma.TextBox33.Text) = "" Then
            s1 = " and ( {chek_nazde_sandog.mablag} in " & Val(Replace(Trim(Form_filter_check_n_s_ma.TextBox5.Text), ",", "")) & " to " & Val(Replace(Trim(Form_filter_check_n_s_ma.TextBox33.Text), ",", "")) & ")"
        Else
            s1 = ""
        End If
        If Not Trim(Form_filter_check_n_s_ma.TextBox3.Text) = "" And Not Trim(Form_filter_check_n_s_ma.TextBox32.Text) = "" Then
            s2 = " and ({chek_nazde_sandog.sh_chek} in " & Val(Form_filter_check_n_s_ma.TextBox3.Text) & " to " & Val(Form_filter_check_n_s_ma.TextBox32.Text) & ")"
        Else
            s2 = ""
        End If
        ' ShamsiToMiladi serves only as a validity check here. Both ends must convert to a date,
        ' or the whole date range is left out.
        If IsDate(ShamsiToMiladi(Form_filter_check_n_s_ma.TextBox6.Text)) And IsDate(ShamsiToMiladi(Form_filter_check_n_s_ma.TextBox31.Text)) Then
            ' The formula keeps the original Shamsi text in quotes, not the converted date. Only
            ' zero-padded 10-character values pass the check, so bounds such as '1402/01/15' and
            ' '1402/11/02' also sort in calendar order as text.
            s3 = " and ({chek_nazde_sandog.date_chek} in '" & Trim(Form_filter_check_n_s_ma.TextBox6.Text) & "' to '" & Trim(Form_filter_check_n_s_ma.TextBox31.Text) & "')"
        Else
            s3 = ""
        End If
        ' The account-number filter applies only while the bank-name box TextBox1 is empty, so
        ' entering a bank name replaces it. Both use '*' wildcards, so any part of the stored
        ' value matches.
        If Not Trim(Form_filter_check_n_s_ma.TextBox24.Text) = "" And Trim(Form_filter_check_n_s_ma.TextBox1.Text) = "" Then
            s4 = " and ({chek_nazde_sandog.sh_jari} like '*" & Trim(Form_filter_check_n_s_ma.TextBox24.Text) & "*')"
        Else
            s4 = ""
        End If
        If Not Trim(Form_filter_check_n_s_ma.TextBox1.Text) = "" Then
            s5 = " and ({chek_nazde_sandog.name_bang} like'*" & Trim(Form_filter_check_n_s_ma.TextBox1.Text) & "*')"
        Else
            s5 = ""
        End If
        If IsDate(ShamsiToMiladi(Form_filter_check_n_s_ma.TextBox8.Text)) And IsDate(ShamsiToMiladi(Form_filter_check_n_s_ma.TextBox29.Text)) Then
            s6 = " and ({chek_nazde_sandog.date_daryaft} in '" & Trim(Form_filter_check_n_s_ma.TextBox8.Text) & "' to '" & Trim(Form_filter_check_n_s_ma.TextBox29.Text) & "')"
        Else
            s6 = ""
        End If
        If Not Trim(Form_filter_check_n_s_ma.TextBox20.Text) = "" And Not Trim(Form_filter_check_n_s_ma.TextBox17.Text) = "" Then
            ' These bounds are not stripped of commas the way the amount range is, so Val("1,500")
            ' yields 1.
            s7 = " and ({chek_nazde_sandog.daryaft} in " & Val(Form_filter_check_n_s_ma.TextBox20.Text) & " to " & Val(Form_filter_check_n_s_ma.TextBox17.Text) & ")"
        Else
            s7 = ""
        End If
        If Not Trim(Form_filter_check_n_s_ma.TextBox30.Text) = "" And Not Trim(Form_filter_check_n_s_ma.TextBox14.Text) = "" Then
            s8 = " and ({chek_nazde_sandog.sanad_daryaft} in " & Val(Form_filter_check_n_s_ma.TextBox30.Text) & " to " & Val(Form_filter_check_n_s_ma.TextBox14.Text) & ")"
        Else
            s8 = ""
        End If


        If Not Trim(Form_filter_check_n_s_ma.TextBox9.Text) = "" And Not Trim(Form_filter_check_n_s_ma.TextBox25.Text) = "" Then
            s9 = " and ({chek_nazde_sandog.code_pay} in " & Val(Form_filter_check_n_s_ma.TextBox9.Text) & " to " & Val(Form_filter_check_n_s_ma.TextBox25.Text) & ")"
        Else
            s9 = ""
        End If


        ' A new report instance is made on every print, so its formula never carries conditions
        ' from an earlier run.
        Dim repo As New Daftare_cheke_m_sandog

        seting(repo, "", "", "", "")
        ' The salmali condition with codesalmali is always present. Each fragment s1–s9 starts
        ' with " and ", so empty fragments drop out without leaving a dangling operator.
        repo.RecordSelectionFormula = "{chek_nazde_sandog.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9

        ' ShowDialog blocks until the viewer is closed, and only then does this method return.
        Form_gozaresh.CrystalReportViewer1.ReportSource = repo
        Form_gozaresh.ShowDialog()

    End Sub

End Class
