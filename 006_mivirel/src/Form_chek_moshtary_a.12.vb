' Part of a check-listing form with six tabs: it prints a report for the current tab, opens that
' tab's filter dialog, and moves focus to that tab's grid. Printing and filtering both branch on
' the selected tab's Name, so the filter dialogs and the print routines work in pairs, one pair
' per tab. For the sixth tab, the values typed into Form_filter_check_m_ka's text boxes are read
' back by print_k and turned into a Crystal Reports selection formula. That formula is applied to
' the Daftare_cheke_m_kol report, which is then shown in Form_gozaresh. Switching tabs empties
' every grid and the twelve search boxes, and F6, F3 and Escape act as shortcuts for print, filter
' and close.
Imports Janus.Windows
Imports Janus.Windows.Common
Imports Janus.Windows.GridEX
Imports Janus.Windows.TagCloud
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms
Imports Microsoft.Office.Interop' chon ketabkhab excel ast
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

#Region " khorojie chap "
    ''' <summary>
    ''' Each filter clause comes from a pair of From/To boxes on Form_filter_check_m_ka and is only
    ''' added when both boxes are non-empty. Otherwise its string is set to "". Because every one of
    ''' s1 through s17 is assigned on each call, a clause from an earlier print never carries over
    ''' into the next report.
    ''' </summary>
    Private Sub print_k()
        ' Commas are stripped before Val, so "1,500,000" becomes 1500000. The amount range is
        ' added when both boxes are filled in, so a zero lower bound still limits the amounts.
        If Trim(Form_filter_check_m_ka.TextBox5.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox33.Text) <> "" Then
            s1 = " and ({chek_kol_m.mablag} in " & Val(Replace(Trim(Form_filter_check_m_ka.TextBox5.Text), ",", "")) & " to " & Val(Replace(Trim(Form_filter_check_m_ka.TextBox33.Text), ",", "")) & ")"
        Else
            s1 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox3.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox32.Text) <> "" Then
            ' The number-range clauses from here on do not strip commas, and Val stops at the
            ' first character it cannot read. For example, "1,500" yields 1 and "abc" yields 0.
            s2 = " and ({chek_kol_m.sh_chek }in " & Val(Form_filter_check_m_ka.TextBox3.Text) & " to " & Val(Form_filter_check_m_ka.TextBox32.Text) & ")"
        Else
            s2 = ""
        End If
        ' Both dates must convert from Shamsi to a valid Gregorian date, or the clause is dropped.
        ' The range itself is written with the Shamsi text as typed, in quotes, and not with the
        ' converted value.
        If IsDate(ShamsiToMiladi(Form_filter_check_m_ka.TextBox6.Text)) = True And IsDate(ShamsiToMiladi(Form_filter_check_m_ka.TextBox31.Text)) = True Then
            s3 = " and ({chek_kol_m.date_chek} in '" & Trim(Form_filter_check_m_ka.TextBox6.Text) & "' to '" & Trim(Form_filter_check_m_ka.TextBox31.Text) & "')"
        Else
            s3 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox24.Text) <> "" Then
            ' In a Crystal like pattern, '*' matches any run of characters, so "123" finds every
            ' account number that contains 123. Typed apostrophes are doubled so they stay inside
            ' the quoted literal.
            s4 = " and ({chek_kol_m.sh_jari} like '*" & Replace(Trim(Form_filter_check_m_ka.TextBox24.Text), "'", "''") & "*')"
        Else
            s4 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox1.Text) <> "" Then
            s5 = " and ({chek_kol_m.name_bang} like '*" & Replace(Trim(Form_filter_check_m_ka.TextBox1.Text), "'", "''") & "*')"
        Else
            s5 = ""
        End If
        ' The receipt-date range follows the same rule as the check-date range: it is checked
        ' through ShamsiToMiladi but written as the raw Shamsi text.
        If IsDate(ShamsiToMiladi(Form_filter_check_m_ka.TextBox8.Text)) = True And IsDate(ShamsiToMiladi(Form_filter_check_m_ka.TextBox29.Text)) = True Then
            s6 = " and ({chek_kol_m.date_daryaft} in '" & Trim(Form_filter_check_m_ka.TextBox8.Text) & "' to '" & Trim(Form_filter_check_m_ka.TextBox29.Text) & "')"
        Else
            s6 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox20.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox17.Text) <> "" Then
            s7 = " and ({chek_kol_m.dryaft} in " & Val(Form_filter_check_m_ka.TextBox20.Text) & " to " & Val(Form_filter_check_m_ka.TextBox17.Text) & ")"
        Else
            s7 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox30.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox14.Text) <> "" Then
            s8 = " and ({chek_kol_m.sanad_daryaft} in " & Val(Form_filter_check_m_ka.TextBox30.Text) & " to " & Val(Form_filter_check_m_ka.TextBox14.Text) & ")"
        Else
            s8 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox9.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox25.Text) <> "" Then
            s9 = " and ({chek_kol_m.code_pay} in " & Val(Form_filter_check_m_ka.TextBox9.Text) & " to " & Val(Form_filter_check_m_ka.TextBox25.Text) & ")"
        Else
            s9 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox15.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox21.Text) <> "" Then
            s10 = " and ({chek_kol_m.code_daryaft} in " & Val(Form_filter_check_m_ka.TextBox15.Text) & " to " & Val(Form_filter_check_m_ka.TextBox21.Text) & ")"
        Else
            s10 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox18.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox19.Text) <> "" Then
            s11 = " and ({chek_kol_m.sanad_pardakht} in " & Val(Form_filter_check_m_ka.TextBox18.Text) & " to " & Val(Form_filter_check_m_ka.TextBox19.Text) & ")"
        Else
            s11 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox28.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox12.Text) <> "" Then
            s12 = " and ({chek_kol_m.sanad_nagde} in " & Val(Form_filter_check_m_ka.TextBox28.Text) & " to " & Val(Form_filter_check_m_ka.TextBox12.Text) & ")"
        Else
            s12 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox26.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox11.Text) <> "" Then
            s13 = " and ({chek_kol_m.sanad_darjaryan} in " & Val(Form_filter_check_m_ka.TextBox26.Text) & " to " & Val(Form_filter_check_m_ka.TextBox11.Text) & ")"
        Else
            s13 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox36.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox7.Text) <> "" Then
            s14 = " and ({chek_kol_m.sanad_vosol} in " & Val(Form_filter_check_m_ka.TextBox36.Text) & " to " & Val(Form_filter_check_m_ka.TextBox7.Text) & ")"
        Else
            s14 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox35.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox4.Text) <> "" Then
            s15 = " and ({chek_kol_m.sanad_bargasht} in " & Val(Form_filter_check_m_ka.TextBox35.Text) & " to " & Val(Form_filter_check_m_ka.TextBox4.Text) & ")"
        Else
            s15 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox77.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox63.Text) <> "" Then
            s16 = " and  ({chek_kol_m.code_bank} in " & Val(Form_filter_check_m_ka.TextBox77.Text) & " to " & Val(Form_filter_check_m_ka.TextBox63.Text) & ")"
        Else
            s16 = ""
        End If
        If Trim(Form_filter_check_m_ka.TextBox22.Text) <> "" And Trim(Form_filter_check_m_ka.TextBox13.Text) <> "" Then
            s17 = " and ({chek_kol_m.pay } in " & Val(Form_filter_check_m_ka.TextBox22.Text) & " to " & Val(Form_filter_check_m_ka.TextBox13.Text) & ")"
        Else
            s17 = ""
        End If
        ' A new report instance is made on each print, so the formula below never mixes with a
        ' selection from a previous run.
        Dim rpt As New Daftare_cheke_m_kol
        Call rep_set.seting(rpt, "", "", "", "")
        ' The fiscal-year test on salmali is always applied, and each optional clause begins with
        ' " and", so they chain onto it directly. For example, with codesalmali 3 and only a
        ' number range 10 to 20, the formula becomes "{chek_kol_m.salmali}=3 and
        ' ({chek_kol_m.sh_chek }in 10 to 20)".
        rpt.RecordSelectionFormula = "{chek_kol_m.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11 & s12 & s13 & s14 & s15 & s16 & s17

        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        ' ShowDialog blocks until the report viewer is closed, so print_k does not return while
        ' the report is open.
        Form_gozaresh.ShowDialog()

    End Sub
    ''' <summary>
    ''' On every tab change, all six grids and the search boxes are emptied, so rows and search text
    ''' from one tab never show up on another.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged

        ' Rows.Clear throws on a data-bound DataGridView. If that happens, the catch swallows it
        ' and skips the grids after the one that failed, while the text boxes below are still
        ' cleared.
        Try
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
            DataGridView3.Rows.Clear()
            DataGridView4.Rows.Clear()
            DataGridView5.Rows.Clear()
            DataGridView6.Rows.Clear()
        Catch ex As Exception

        End Try
        TextBox5.Clear()
        TextBox4.Clear()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        TextBox3.Clear()
        TextBox6.Clear()
        TextBox9.Clear()
        TextBox10.Clear()
        TextBox11.Clear()
        TextBox12.Clear()


    End Sub
    ''' <summary>
    ''' Dispatches on the tab's designer Name, so renaming a TabItem makes printing do nothing for
    ''' that tab. Only the sixth tab's routine, print_k, is shown here.
    ''' </summary>
    Private Sub print_kol()
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            print_n_s()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            print_n_b()
        End If
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            print_va()
        End If
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            print_vosol()
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            print_b()
        End If
        If TabControl1.SelectedTab.Name = "TabItem6" Then
            print_k()
        End If
    End Sub
    Private Sub PrintToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripButton.Click
        print_kol()
    End Sub
#End Region
#Region " filter chekha "
    ''' <summary>
    ''' Opens the filter dialog that belongs to the selected tab. The dialogs are default form
    ''' instances, so the values typed into Form_filter_check_m_ka stay there after the dialog
    ''' closes, and print_k reads them later.
    ''' </summary>
    Private Sub filter()
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Form_filter_check_n_s_ma.ShowDialog()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            Form_filter_chek_n_b_ma.ShowDialog()
        End If
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            Form_filter_check_v_ma.ShowDialog()
        End If
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            Form_filter_check_vo_ma.ShowDialog()
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            Form_filter_check_b_m_a.ShowDialog()
        End If
        If TabControl1.SelectedTab.Name = "TabItem6" Then
            Form_filter_check_m_ka.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' One handler is wired to the tab control, every grid, the search boxes and the buttons, so F6
    ''' (print) and F3 (filter) work wherever the focus is.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyUp, DataGridView1.KeyUp, BindingNavigator1.KeyUp, TextBox14.KeyUp, TextBox13.KeyUp, Button46.KeyUp, Button1.KeyUp, Button3.KeyUp, Button4.KeyUp, Button14.KeyUp, TextBox5.KeyUp, TextBox4.KeyUp, DataGridView5.KeyUp, DataGridView3.KeyUp, DataGridView4.KeyUp, DataGridView2.KeyUp, DataGridView6.KeyUp, TextBox7.KeyUp, TextBox8.KeyUp, Button48.KeyUp, Button32.KeyUp, Button33.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, Button47.KeyUp, Button13.KeyUp, Button15.KeyUp, Button16.KeyUp, Button17.KeyUp, TextBox3.KeyUp, TextBox6.KeyUp, Button49.KeyUp, Button24.KeyUp, Button25.KeyUp, TextBox9.KeyUp, TextBox10.KeyUp, Button50.KeyUp, Button40.KeyUp, Button41.KeyUp, TextBox11.KeyUp, TextBox12.KeyUp, Button51.KeyUp
        If e.KeyCode = Keys.F6 Then
            print_kol()
        End If
        If e.KeyCode = Keys.F3 Then
            filter()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Moves the keyboard focus to the grid of the clicked tab. Tabs and grids are not paired by
    ''' number: TabItem3 focuses DataGridView4, and TabItem4 focuses DataGridView3.
    ''' </summary>
    Private Sub TabItem1_Click(sender As Object, e As System.EventArgs) Handles TabItem1.Click, TabItem2.Click, TabItem3.Click, TabItem4.Click, TabItem5.Click, TabItem6.Click
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Me.ActiveControl = DataGridView1
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            Me.ActiveControl = DataGridView2
        End If
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            Me.ActiveControl = DataGridView4
        End If
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            Me.ActiveControl = DataGridView3
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            Me.ActiveControl = DataGridView5
        End If
        If TabControl1.SelectedTab.Name = "TabItem6" Then
            Me.ActiveControl = DataGridView6
        End If
    End Sub
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        filter()
    End Sub
    
    ''' <summary>
    ''' Key code 27 is Escape. Only the BindingNavigator has this handler, so Escape closes the form
    ''' only when the navigator has the focus.
    ''' </summary>
    Private Sub BindingNavigator1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown
        If e.KeyCode = 27 Then
            Me.Close()
        End If

    End Sub
   


End Class
