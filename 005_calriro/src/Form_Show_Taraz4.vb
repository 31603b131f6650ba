' Shows a grid bound to Form_Show_Taraz2.table and totals four amount columns into text boxes that
' format themselves with thousands separators. db_show is the load path: it calls
' Form_Show_Taraz2.reset_table, binds the grid, splits each row's "mande" value by sign into
' columns 4 and 5, and then writes the sums. The other handlers open ledger dialogs, help pages,
' printing or Excel export. Which ledger dialog or help page they choose depends on which other
' balance forms are visible at that moment.
Option Compare Text
Imports Janus.Windows.GridEX

Public Class Form_Show_Taraz4
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        ' Commas are stripped first, so text that is already formatted passes the check. Empty or
        ' non-numeric text leaves the box as it is.
        If Not IsNumeric(Replace(TextBoxX5.Text, ",", "")) Then Exit Sub
        ' The format has no decimal part, so 1234567.6 shows as "1,234,568". Under .NET custom
        ' formatting a value of 0 gives an empty string, so a zero total appears blank.
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Reformatting moves the caret, so it is put back at the end of the text.
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
    End Sub
    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        If Not IsNumeric(Replace(TextBoxX6.Text, ",", "")) Then Exit Sub
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub
    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        If Not IsNumeric(Replace(TextBoxX7.Text, ",", "")) Then Exit Sub
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub
    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        If Not IsNumeric(Replace(TextBoxX2.Text, ",", "")) Then Exit Sub
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub
    ''' <summary>
    ''' Focus is pushed to Button1 whenever these boxes are entered, so only code ever changes their
    ''' text.
    ''' </summary>
    Private Sub TextBoxX5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.Enter, TextBoxX5.Enter, TextBoxX6.Enter, TextBoxX7.Enter, TextBox2.Enter, TextBox4.Enter, TextBox7.Enter
        Me.ActiveControl = Button1
    End Sub
    Public Sub db_show()
        Try
            ' Clearing the source is wrapped in Try so a failed unbind does not stop the reload.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try
        TextBoxX2.Clear() : TextBoxX5.Clear() : TextBoxX6.Clear() : TextBoxX7.Clear()
        ' reset_table is called before the bind, and the grid then binds to
        ' Form_Show_Taraz2.table.
        Form_Show_Taraz2.reset_table()
        Dim fa As New DataGridViewCellStyle
        fa.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = fa
        DataGridView1.DataSource = Nothing
        ' With auto-generation off, the designer columns stay and are mapped by index. Columns 4
        ' and 5 get no DataPropertyName because the loop below fills them.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = Form_Show_Taraz2.table
        DataGridView1.Columns(0).DataPropertyName = "code_hk"
        DataGridView1.Columns(1).DataPropertyName = "name_k"
        DataGridView1.Columns(2).DataPropertyName = "mab_bad"
        DataGridView1.Columns(3).DataPropertyName = "mab_bas"
        DataGridView1.Columns(6).DataPropertyName = "mande"
        DataGridView1.Columns(7).DataPropertyName = "code_g"
        DataGridView1.Columns(8).DataPropertyName = "code_k"
        DataGridView1.Columns(9).DataPropertyName = "code_m"
        DataGridView1.Columns(10).DataPropertyName = "code_t"
        DataGridView1.Columns(11).DataPropertyName = "code_goroh"
        DataGridView1.Columns(12).DataPropertyName = "code_zirgoroh"
        DataGridView1.Columns(13).DataPropertyName = "code_t2"
        DataGridView1.Columns(14).DataPropertyName = "code_m1"
        DataGridView1.Columns(15).DataPropertyName = "code_m2"
        DataGridView1.Columns(16).DataPropertyName = "code_m3"
        Dim mab_bad As Decimal = 0, mab_bas As Decimal = 0, bd As Decimal = 0, bs As Decimal = 0
        ' On an empty grid all four totals stay 0.
        If DataGridView1.Rows.Count > 0 Then

            Dim a As Integer
            For a = 0 To DataGridView1.Rows.Count - 1
                ' A positive "mande" goes to column 4; a zero or negative one goes to column 5 as
                ' its magnitude. For example, -250 gives column 4 = 0 and column 5 = 250, and 0
                ' gives 0 in both. A cell whose text does not convert to Decimal makes CDec throw.
                If CDec(DataGridView1.Rows(a).Cells(6).Value.ToString) > 0 Then
                    DataGridView1.Rows(a).Cells(4).Value = Math.Abs(CDec(DataGridView1.Rows(a).Cells(6).Value.ToString))
                    DataGridView1.Rows(a).Cells(5).Value = 0
                Else
                    DataGridView1.Rows(a).Cells(5).Value = Math.Abs(CDec(DataGridView1.Rows(a).Cells(6).Value.ToString))
                    DataGridView1.Rows(a).Cells(4).Value = 0
                End If
                ' Columns 2 to 5 are summed over every row, including the split columns just
                ' written.
                mab_bad = mab_bad + CDec(DataGridView1.Rows(a).Cells(2).Value.ToString)
                mab_bas = mab_bas + CDec(DataGridView1.Rows(a).Cells(3).Value.ToString)
                bd = bd + CDec(DataGridView1.Rows(a).Cells(4).Value.ToString)
                bs = bs + CDec(DataGridView1.Rows(a).Cells(5).Value.ToString)
            Next
        End If
        ' The Decimal totals are converted to text here, and this fires the TextChanged formatting
        ' above.
        TextBoxX5.Text = mab_bad
        TextBoxX6.Text = mab_bas
        TextBoxX7.Text = bd
        TextBoxX2.Text = bs
    End Sub
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        db_show()
    End Sub
    Private Sub Form_Show_Taraz4_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Form_Taraze_Vabaste_Hesab.Visible = True Then
        End If
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try
        TextBoxX2.Clear() : TextBoxX5.Clear() : TextBoxX6.Clear() : TextBoxX7.Clear()
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If DataGridView1.Rows.Count > 0 Then
            ' These checks run one after another, so if several forms are visible, several ledger
            ' dialogs can open in turn. ComboBox1 indices 0 to 3 on Form_Taraze_Vabaste_Hesab pick
            ' the dialog.
            If (Form_Taraze_Kol.Visible = True) Or (Form_Taraze_Vabaste_Hesab.Visible = True And Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 0) Then
                Form_Daftare_Kol11.ShowDialog()
            End If
            If (Form_Taraze_Moein.Visible = True) Or (Form_Taraze_Vabaste_Hesab.Visible = True And Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 1) Then
                Form_Daftare_Moen.ShowDialog()
            End If
            If Form_Taraze_Vabaste11.Visible = True Then
                ' The Tag is passed to the dialog only while it is shown modally, and it is reset
                ' to "0" after it closes.
                Form_Daftare_Vabaste1.Tag = Form_Taraze_Vabaste11.Tag
                Form_Daftare_Vabaste1.ShowDialog()
                Form_Daftare_Vabaste1.Tag = "0"
            End If
            If (Form_Taraze_Tafzili.Visible = True) Or (Form_Taraze_Vabaste_Hesab.Visible = True And (Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 2 Or Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 3)) Then
                ' Column 10 is bound to "code_t". Val gives 0 for empty or non-numeric text, which
                ' also routes to Form_Daftare_Moen.
                If Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) = 0 Then
                    Form_Daftare_Moen.ShowDialog()
                Else
                    Form_Daftare_Tafsili.ShowDialog()
                End If
            End If
        End If
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Form_Show_Taraz2.print_4()
    End Sub
    ''' <summary>
    ''' F6 pressed on the grid, the navigator or ButtonX1 prints the same as the print button.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, BindingNavigator1.KeyUp, ButtonX1.KeyUp
        If e.KeyCode = Keys.F6 Then
            Form_Show_Taraz2.print_4()
        End If
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' Each visible balance form opens its own help page, so more than one can open. Errors
        ' from Process.Start are ignored.
        If Form_Taraze_Kol.Visible = True Then
            Try
                Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page591.htm")
            Catch ex As Exception

            End Try
        End If
        If Form_Taraze_Moein.Visible = True Then
            Try
                Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page594.htm")
            Catch ex As Exception

            End Try
        End If
        If Form_Taraze_Tafzili.Visible = True Then
            Try
                Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page2777.htm")
            Catch ex As Exception

            End Try
        End If
        If Form_Taraze_Vabaste11.Visible = True Then
            Try
                Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page2780.htm")
            Catch ex As Exception

            End Try
        End If
        If Form_Taraze_Vabaste_Hesab.Visible = True Then
            Try
                Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page2783.htm")
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If DataGridView1.Rows.Count > 0 Then

            ' Export runs only when the grid has rows.
            ClsFunction.ExportToExcelKoli(DataGridView1, "")

        End If
    End Sub
End Class
