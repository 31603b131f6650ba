' Shows four tabs of cheque grids, and every filter, print and focus action branches on the Name
' of the tab selected in TabControl1. The toolbar buttons and the F3 and F6 keys go through
' filter_k and print_kol, which open a filter dialog or call a print routine for that tab. For
' TabItem6, print_k turns each filled range pair on Form_filter_chek_sh4a into a Crystal Reports
' selection clause and shows the report modally in Form_gozaresh. Switching tabs empties the grids
' and local text boxes, so rows and inputs do not carry over between tabs.
Partial Public Class Form_chek_sherkat_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the sanad_bargasht range clause built by print_k, or an empty string when either bound
    ''' is blank; being public, it keeps its last value after print_k returns.
    ''' </summary>
    Public s11 As String

    ''' <summary>
    ''' The Name strings "TabItem1", "TabItem4", "TabItem5" and "TabItem6" are compared literally in
    ''' print_kol, filter_k and TabItem1_Click, so renaming a tab silently disables its actions.
    ''' </summary>
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem6 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem5 As DevComponents.DotNetBar.TabItem
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Each filter adds a clause only when both of its bounds are filled. Numeric bounds pass
    ''' through Val, so "12a" becomes 12 and non-numeric text becomes 0; for example, 1005 and 1020
    ''' give " and ({chek_kol_sh.sh_chek} in 1005 to 1020)".
    ''' </summary>
    Private Sub print_k()

        ' Commas are stripped so "1,250,000" reads as 1250000. A blank in either bound drops the
        ' amount filter; a zero lower bound still limits the amounts.
        If Trim(Form_filter_chek_sh4a.TextBox5.Text) <> "" And Trim(Form_filter_chek_sh4a.TextBox33.Text) <> "" Then
            s1 = " and ({chek_kol_sh.mablag} in " & Val(Replace(Trim(Form_filter_chek_sh4a.TextBox5.Text), ",", "")) & " to " & Val(Replace(Trim(Form_filter_chek_sh4a.TextBox33.Text), ",", "")) & ")"
        Else
            s1 = ""
        End If

        If Trim$(Form_filter_chek_sh4a.TextBox3.Text) = "" = False And Trim$(Form_filter_chek_sh4a.TextBox32.Text) = "" = False Then
            s2 = " and ({chek_kol_sh.sh_chek} in " & Val(Form_filter_chek_sh4a.TextBox3.Text) & " to " & Val(Form_filter_chek_sh4a.TextBox32.Text) & ")"
        Else
            s2 = ""
        End If

        ' ShamsiToMiladi is used only to check that each bound is a valid date; the formula
        ' receives the trimmed text as typed, in quotes, so the range is matched on that text.
        If IsDate(ShamsiToMiladi(Form_filter_chek_sh4a.TextBox6.Text)) = True And IsDate(ShamsiToMiladi(Form_filter_chek_sh4a.TextBox31.Text)) = True Then
            s3 = " and ({chek_kol_sh.date_chek} in '" & Trim$(Form_filter_chek_sh4a.TextBox6.Text) & "' to '" & Trim$(Form_filter_chek_sh4a.TextBox31.Text) & "')"
        Else
            s3 = ""
        End If

        If Trim$(Form_filter_chek_sh4a.TextBox12.Text) = "" = False And Trim$(Form_filter_chek_sh4a.TextBox2.Text) = "" = False Then
            ' Bank codes go into the formula as numbers, passed through Val.
            s4 = " and ({chek_kol_sh.code_bank} in " & Val(Form_filter_chek_sh4a.TextBox12.Text) & " to " & Val(Form_filter_chek_sh4a.TextBox2.Text) & ")"
        Else
            s4 = ""
        End If

        If IsDate(ShamsiToMiladi(Form_filter_chek_sh4a.TextBox8.Text)) = True And IsDate(ShamsiToMiladi(Form_filter_chek_sh4a.TextBox29.Text)) = True Then
            s6 = " and ({chek_kol_sh.date_pay} in '" & Trim$(Form_filter_chek_sh4a.TextBox8.Text) & "' to '" & Trim$(Form_filter_chek_sh4a.TextBox29.Text) & "')"
        Else
            s6 = ""
        End If

        If Trim$(Form_filter_chek_sh4a.TextBox20.Text) = "" = False And Trim$(Form_filter_chek_sh4a.TextBox17.Text) = "" = False Then
            s7 = " and ({chek_kol_sh.pay} in " & Val(Form_filter_chek_sh4a.TextBox20.Text) & " to " & Val(Form_filter_chek_sh4a.TextBox17.Text) & ")"
        Else
            s7 = ""
        End If

        If Trim$(Form_filter_chek_sh4a.TextBox30.Text) = "" = False And Trim$(Form_filter_chek_sh4a.TextBox14.Text) = "" = False Then
            s8 = " and ({chek_kol_sh.sanad_pay} in " & Val(Form_filter_chek_sh4a.TextBox30.Text) & " to " & Val(Form_filter_chek_sh4a.TextBox14.Text) & ")"
        Else
            s8 = ""
        End If

        If Trim$(Form_filter_chek_sh4a.TextBox9.Text) = "" = False And Trim$(Form_filter_chek_sh4a.TextBox25.Text) = "" = False Then
            s9 = " and ({chek_kol_sh.code_daryaft} in " & Val(Form_filter_chek_sh4a.TextBox9.Text) & " to " & Val(Form_filter_chek_sh4a.TextBox25.Text) & ")"
        Else
            s9 = ""
        End If

        If Trim$(Form_filter_chek_sh4a.TextBox36.Text) = "" = False And Trim$(Form_filter_chek_sh4a.TextBox7.Text) = "" = False Then
            s10 = " and ({chek_kol_sh.sanad_vosol} in " & Val(Form_filter_chek_sh4a.TextBox36.Text) & " to " & Val(Form_filter_chek_sh4a.TextBox7.Text) & ")"
        Else
            s10 = ""
        End If

        If Trim$(Form_filter_chek_sh4a.TextBox35.Text) = "" = False And Trim$(Form_filter_chek_sh4a.TextBox4.Text) = "" = False Then
            s11 = " and ({chek_kol_sh.sanad_bargasht} in " & Val(Form_filter_chek_sh4a.TextBox35.Text) & " to " & Val(Form_filter_chek_sh4a.TextBox4.Text) & ")"
        Else
            s11 = ""
        End If

        Dim ds1 As New Daftare_cheke_sh_kol

        rep_set.seting(ds1, "", "", "", "")
        ' The selection starts with the year match on codesalmali, and every clause above begins
        ' with " and", so they append without separators; with no filters filled, the report keeps
        ' only that year's rows.
        ds1.RecordSelectionFormula = "{chek_kol_sh.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11

        Form_gozaresh.CrystalReportViewer1.ReportSource = ds1

        ' ShowDialog blocks until the viewer closes, so print_k returns only after the report
        ' window is dismissed.
        Form_gozaresh.ShowDialog()

    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        Me.Close()
    End Sub

    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        ' An error while clearing a grid is swallowed, and one that throws skips the grids after
        ' it, but the text boxes below are still cleared.
        Try
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
            DataGridView3.Rows.Clear()
            DataGridView4.Rows.Clear()
        Catch ex As Exception

        End Try


        TextBox1.Clear()
        TextBox2.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox3.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
    End Sub

    ''' <summary>
    ''' Only one branch can match because the tab has a single Name; a tab with any other Name
    ''' prints nothing.
    ''' </summary>
    Private Sub print_kol()
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            print_vna()
        End If
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            print_vosoly()
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            print_b()
        End If
        If TabControl1.SelectedTab.Name = "TabItem6" Then
            print_k()
        End If
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print_kol()
    End Sub

    ''' <summary>
    ''' Opens the filter dialog paired with the selected tab. For TabItem6 this is
    ''' Form_filter_chek_sh4a, whose text boxes print_k reads, so values entered there shape the
    ''' next TabItem6 report.
    ''' </summary>
    Private Sub filter_k()
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Form_filter_chek_sh1a.ShowDialog()
        End If
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            Form_filter_chek_sh2a.ShowDialog()
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            Form_filter_chek_sh3a.ShowDialog()
        End If
        If TabControl1.SelectedTab.Name = "TabItem6" Then
            Form_filter_chek_sh4a.ShowDialog()
        End If

    End Sub

    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        filter_k()
    End Sub

    ''' <summary>
    ''' One handler serves the grids, two text boxes and three buttons, so F3 (filter) and F6
    ''' (print) work wherever focus sits among them and always act on the selected tab.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyUp, DataGridView3.KeyUp, DataGridView2.KeyUp, DataGridView1.KeyUp, TextBox6.KeyUp, TextBox3.KeyUp, Button25.KeyUp, Button24.KeyUp, Button13.KeyUp
        If e.KeyCode = Keys.F3 Then
            filter_k()
        End If

        If e.KeyCode = Keys.F6 Then
            print_kol()
        End If
    End Sub

    ''' <summary>
    ''' Moves focus to the selected tab's grid (TabItem1 to DataGridView1, TabItem4 to 2, TabItem5
    ''' to 3, TabItem6 to 4), so that grid's KeyUp picks up F3 and F6.
    ''' </summary>
    Private Sub TabItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem1.Click, TabItem4.Click, TabItem5.Click, TabItem6.Click
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Me.ActiveControl = DataGridView1
        End If
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            Me.ActiveControl = DataGridView2
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            Me.ActiveControl = DataGridView3
        End If
        If TabControl1.SelectedTab.Name = "TabItem6" Then
            Me.ActiveControl = DataGridView4
        End If
    End Sub

End Class
