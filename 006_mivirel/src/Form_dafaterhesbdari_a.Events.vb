' Handlers of Form_dafaterhesbdari_a's tool bar, tabs and range choices that nothing joined.
Partial Public Class Form_dafaterhesbdari_a

    ''' <summary>F9 / نمایش: the journal (TabItem1) in Form_showdaftarroza, the general ledger
    ''' (TabItem2, show2) or the subsidiary ledger (TabItem3, show1) in Form_daftarmoin_a.</summary>
    Private Sub namayesh()
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1" : Form_showdaftarroza.ShowDialog()
            Case "TabItem2" : show2()
            Case "TabItem3" : show1()
        End Select
    End Sub

    ''' <summary>F6 / چاپ: the journal report (print) on TabItem1; on the ledger tabs the ledger last
    ''' shown in Form_daftarmoin_a.</summary>
    Private Sub chap()
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1" : print()
            Case "TabItem2" : print_kol()
            Case "TabItem3" : print_moein()
        End Select
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        namayesh()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        chap()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Form_dafaterhesbdari_a_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, ComboBox33.KeyUp, ComboBox34.KeyUp, RadioButton11.KeyUp, RadioButton12.KeyUp, RadioButton3.KeyUp, RadioButton4.KeyUp, TabControl1.KeyUp, TextBox46.KeyUp, TextBox5.KeyUp
        If e.KeyCode = Keys.F9 Then namayesh()
        If e.KeyCode = Keys.F6 Then chap()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>A tab change refills the ranges (form_show1) unless a caller chose the tab (dafatr
    ''' 1 or 2), and puts the cursor in the tab's first box.</summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        If dafatr <> 1 And dafatr <> 2 Then form_show1()
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1" : Me.ActiveControl = sanadaz : sanadaz.SelectAll()
            Case "TabItem2" : Me.ActiveControl = TextBox28 : TextBox28.SelectAll()
            Case "TabItem3" : Me.ActiveControl = TextBox49 : TextBox49.SelectAll()
        End Select
    End Sub

    ''' <summary>Voucher-number range of one ledger tab: fills the year's first and last voucher and
    ''' clears and disables the date range, as sndaz does on the journal tab.</summary>
    Private Sub bazeh_sanad(ByVal az As TextBox, ByVal ta As TextBox, ByVal tarikh_az As TextBox, ByVal tarikh_ta As TextBox)
        Try
            az.Enabled = True : ta.Enabled = True
            az.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
            ta.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
            tarikh_az.Enabled = False : tarikh_ta.Enabled = False
            tarikh_az.Text = "" : tarikh_ta.Text = ""
            az.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Date range of one ledger tab, as tarikhaz does on the journal tab.</summary>
    Private Sub bazeh_tarikh(ByVal az As TextBox, ByVal ta As TextBox, ByVal sanad_az As TextBox, ByVal sanad_ta As TextBox)
        Try
            az.Enabled = True : ta.Enabled = True
            sanad_az.Enabled = False : sanad_ta.Enabled = False
            sanad_az.Text = "" : sanad_ta.Text = ""
            az.Text = objDbfunctions.FunQry("select min (date) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.string)
            ta.Text = objDbfunctions.FunQry("select max (date) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.string)
            az.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then bazeh_sanad(TextBox11, TextBox15, TextBox13, TextBox14)
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then bazeh_tarikh(TextBox13, TextBox14, TextBox11, TextBox15)
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If RadioButton11.Checked Then bazeh_sanad(TextBox51, TextBox55, TextBox53, TextBox54)
    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        If RadioButton12.Checked Then bazeh_tarikh(TextBox53, TextBox54, TextBox51, TextBox55)
    End Sub
End Class
