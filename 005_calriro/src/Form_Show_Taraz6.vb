' Shows a filtered trial-balance grid over a table that Form_Show_Taraz2 holds and fills, and
' totals its amount columns into t1 to t6. db_show resets that table, then builds extra RowFilter
' conditions from whichever of five settings forms is visible. It binds the table's DefaultView to
' DataGridView1 and maps designer columns to fields by index. It then writes each row's net
' remainder into two unbound columns and sums all six amount columns. Other handlers print through
' Form_Show_Taraz2.print_6, export the grid, or open a detail dialog chosen by the same visible
' settings form. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Public Class Form_Show_Taraz6

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Entering any of the six total boxes sends focus to the grid, so the totals can only be read
    ''' and never typed into.
    ''' </summary>
    Private Sub TextBoxX5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Enter, t2.Enter, t3.Enter, t4.Enter, t5.Enter, t6.Enter
        DataGridView1.Focus()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole view each time it runs, reading the filter settings live from the other
    ''' forms. Nothing is cached between calls.
    ''' </summary>
    Sub db_show()
        ' Exceptions from unbinding are swallowed so a refresh always goes on to clear the totals
        ' and rebuild.
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try

        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        t5.Clear()
        t6.Clear()
        ' Runs before the filter is built and before the shared table is read and bound below.
        Form_Show_Taraz2.reset_table6()
        Dim dg1_style As New DataGridViewCellStyle
        dg1_style.BackColor = Color.WhiteSmoke
        Dim table As New DataTable
        Dim where1 As String = ""
        ' Every fragment starts with " and " because it is appended after the fixed base condition
        ' on the RowFilter. If more than one settings form is visible, all their conditions are
        ' ANDed together.
        If Form_Taraze_Kol.Visible = True Then
            ' SelectedIndex 0 keeps rows whose net amount is not zero, and 1 keeps only rows
            ' netting to zero. Any other index adds no condition.
            If Form_Taraze_Kol.ComboBox29.SelectedIndex = 0 Then
                where1 = where1 + " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) <>0 "
            End If

            If Form_Taraze_Kol.ComboBox29.SelectedIndex = 1 Then
                where1 = where1 + " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) =0 "
            End If
            ' Commas are stripped before CDec, so "1,500" becomes 1500. The range filter applies
            ' only when both bounds parse to values above zero.
            If CDec(Replace(Trim(Form_Taraze_Kol.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Kol.TextBox10.Text), ",", "")) > 0 Then

                ' A row passes if its net amount lies in the range in either direction. With
                ' bounds 100 and 500, (mab_bad+mab_bada)=700 and (mab_bas+mab_basa)=300 give 400
                ' on the first clause. The reverse amounts give 400 on the second clause, so the
                ' row passes both ways.
                where1 = where1 + " and   ((((mab_bad+mab_bada)- (mab_bas+mab_basa)) >= " & CDec(Replace(Trim(Form_Taraze_Kol.TextBox9.Text), ",", "")) & "  and ((mab_bad+mab_bada)- (mab_bas+mab_basa))<=  " & CDec(Replace(Trim(Form_Taraze_Kol.TextBox10.Text), ",", "")) & " ) or " & _
                            "  (((mab_bas+mab_basa)- (mab_bad+mab_bada)) >= " & CDec(Replace(Trim(Form_Taraze_Kol.TextBox9.Text), ",", "")) & " and ((mab_bas+mab_basa)- (mab_bad+mab_bada)) <=" & CDec(Replace(Trim(Form_Taraze_Kol.TextBox10.Text), ",", "")) & ")) "
            End If
        End If

        If Form_Taraze_Moein.Visible = True Then
            If Form_Taraze_Moein.ComboBox29.SelectedIndex = 0 Then
                where1 = where1 + " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) <>0 "
            End If

            If Form_Taraze_Moein.ComboBox29.SelectedIndex = 1 Then
                where1 = where1 + " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) =0 "
            End If

            If CDec(Replace(Trim(Form_Taraze_Moein.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Moein.TextBox10.Text), ",", "")) > 0 Then
                where1 = where1 + " and  ((((mab_bad+mab_bada)- (mab_bas+mab_basa)) >=  " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox9.Text), ",", "")) & "  and ((mab_bad+mab_bada)- (mab_bas+mab_basa))<=  " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox10.Text), ",", "")) & " ) or " & _
                            "  (((mab_bas+mab_basa)- (mab_bad+mab_bada)) >= " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox9.Text), ",", "")) & " and ((mab_bas+mab_basa)- (mab_bad+mab_bada)) <= " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox10.Text), ",", "")) & ")) "
            End If
        End If
        If Form_Taraze_Tafzili.Visible = True Then
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 0 Then
                where1 = where1 + " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) <>0 "
            End If

            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 1 Then
                where1 = where1 + " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) =0 "
            End If
            If CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) > 0 Then
                where1 = where1 + " and   ((((mab_bad+mab_bada)- (mab_bas+mab_basa)) >=  " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) & "  and ((mab_bad+mab_bada)- (mab_bas+mab_basa))<=  " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) & "  ) or " & _
                            "  (((mab_bas+mab_basa)- (mab_bad+mab_bada)) >= " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) & " and ((mab_bas+mab_basa)- (mab_bad+mab_bada)) <= " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) & ")) "
            End If
        End If
        If Form_Taraze_Vabaste_Hesab.Visible = True Then
            If Form_Taraze_Vabaste_Hesab.ComboBox29.SelectedIndex = 0 Then
                where1 = where1 + " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) <>0 "
            End If

            If Form_Taraze_Vabaste_Hesab.ComboBox29.SelectedIndex = 1 Then
                where1 = where1 + " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) =0 "
            End If
            If CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text), ",", "")) > 0 Then
                where1 = where1 + " and   ((((mab_bad+mab_bada)- (mab_bas+mab_basa)) >= " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text), ",", "")) & "  and ((mab_bad+mab_bada)- (mab_bas+mab_basa))<=  " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text), ",", "")) & "  ) or " & _
                            "  (((mab_bas+mab_basa)- (mab_bad+mab_bada)) >= " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text), ",", "")) & " and ((mab_bas+mab_basa)- (mab_bad+mab_bada)) <= " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text), ",", "")) & ")) "
            End If
        End If

        If Form_Taraze_Vabaste11.Visible = True Then
            If Form_Taraze_Vabaste11.ComboBox29.SelectedIndex = 0 Then
                where1 = where1 + " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) <>0 "
            End If

            If Form_Taraze_Vabaste11.ComboBox29.SelectedIndex = 1 Then
                where1 = where1 + " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) =0 "
            End If

            ' This form supplies its bounds from TextBox19 (lower) and TextBox13 (upper) rather
            ' than TextBox9 and TextBox10.
            If CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox19.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox13.Text), ",", "")) > 0 Then
                where1 = where1 + " and   ((((mab_bad+mab_bada)- (mab_bas+mab_basa)) >=  " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox19.Text), ",", "")) & "  and ((mab_bad+mab_bada)- (mab_bas+mab_basa))<=  " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox13.Text), ",", "")) & " ) or " & _
                            "  (((mab_bas+mab_basa)- (mab_bad+mab_bada)) >= " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox19.Text), ",", "")) & " and ((mab_bas+mab_basa)- (mab_bad+mab_bada)) <= " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox13.Text), ",", "")) & ")) "
            End If
        End If
        ' The filter below is set on the DefaultView of the table held by Form_Show_Taraz2.
        ' Anything else reading that same DefaultView sees this filter too.
        table = Form_Show_Taraz2.table
        DataGridView1.AlternatingRowsDefaultCellStyle = dg1_style
        DataGridView1.DataSource = Nothing
        ' With auto-generation off, only the designer's columns appear, and they are bound by
        ' position below. Columns 6 and 7 get no DataPropertyName, so they stay unbound and hold
        ' the remainders computed in the loop.
        DataGridView1.AutoGenerateColumns = False
        ' The base condition keeps rows where at least one of the four amount fields compares
        ' above '0'.
        table.DefaultView.RowFilter = " (mab_bada>'0' or mab_basa>'0' or mab_bad>'0' or mab_bas>'0') " & where1
        DataGridView1.DataSource = table.DefaultView
        DataGridView1.Columns(0).DataPropertyName = "code_hk"
        DataGridView1.Columns(1).DataPropertyName = "name_k"
        DataGridView1.Columns(2).DataPropertyName = "mab_bada"
        DataGridView1.Columns(3).DataPropertyName = "mab_basa"
        DataGridView1.Columns(4).DataPropertyName = "mab_bad"
        DataGridView1.Columns(5).DataPropertyName = "mab_bas"
        DataGridView1.Columns(8).DataPropertyName = "code_g"
        DataGridView1.Columns(9).DataPropertyName = "code_k"
        DataGridView1.Columns(10).DataPropertyName = "code_m"
        DataGridView1.Columns(11).DataPropertyName = "code_t"
        DataGridView1.Columns(12).DataPropertyName = "code_t2"
        DataGridView1.Columns(13).DataPropertyName = "code_goroh"
        DataGridView1.Columns(14).DataPropertyName = "code_zirgoroh"
        DataGridView1.Columns(15).DataPropertyName = "code_m1"
        DataGridView1.Columns(16).DataPropertyName = "code_m2"
        DataGridView1.Columns(17).DataPropertyName = "code_m3"
        Dim jam_bada As Decimal = 0
        Dim jam_basa As Decimal = 0
        Dim jam_bad As Decimal = 0
        Dim jam_bas As Decimal = 0
        Dim jam_mande_bad As Decimal = 0
        Dim jam_mande_bas As Decimal = 0
        If DataGridView1.Rows.Count > 0 Then
            ' For each row the net is (cell 2 + cell 4) - (cell 3 + cell 5). A positive net goes
            ' in cell 6 and the other way goes in cell 7, with zero in the other cell. Cells 2 to
            ' 5 of 100, 50, 300 and 20 give 330 in cell 6 and 0 in cell 7. A net of zero leaves
            ' both cells at 0.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If CDec(DataGridView1.Rows(i).Cells(2).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(4).Value.ToString) - (CDec(DataGridView1.Rows(i).Cells(3).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)) > 0 Then
                    DataGridView1.Rows(i).Cells(6).Value = Math.Abs(CDec(DataGridView1.Rows(i).Cells(2).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(4).Value.ToString) - (CDec(DataGridView1.Rows(i).Cells(3).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)))
                    DataGridView1.Rows(i).Cells(7).Value = 0
                Else
                    DataGridView1.Rows(i).Cells(7).Value = Math.Abs(CDec(DataGridView1.Rows(i).Cells(2).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(4).Value.ToString) - (CDec(DataGridView1.Rows(i).Cells(3).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)))
                    DataGridView1.Rows(i).Cells(6).Value = 0
                End If
                jam_bada += CDec(DataGridView1.Rows(i).Cells(2).Value.ToString)
                jam_basa += CDec(DataGridView1.Rows(i).Cells(3).Value.ToString)
                jam_bad += CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                jam_bas += CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                ' These read cells 6 and 7 after they were written in this same pass, so the
                ' remainder totals match what the grid shows.
                jam_mande_bad += CDec(DataGridView1.Rows(i).Cells(6).Value.ToString)
                jam_mande_bas += CDec(DataGridView1.Rows(i).Cells(7).Value.ToString)
            Next
        End If
        ' With no rows, all six boxes show 0.
        t1.Text = jam_bada
        t2.Text = jam_basa
        t3.Text = jam_bad
        t4.Text = jam_bas
        t5.Text = jam_mande_bad
        t6.Text = jam_mande_bas

    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        db_show()
    End Sub

    ''' <summary>
    ''' Escape closes the form and F6 prints through Form_Show_Taraz2.print_6.
    ''' </summary>
    Private Sub Form_Show_Taraz6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
        If e.KeyCode = Keys.F6 Then
            Form_Show_Taraz2.print_6()
        End If
    End Sub

    ''' <summary>
    ''' Unbinds the grid and blanks the totals when the form appears, so nothing shows until
    ''' ButtonX1 runs db_show.
    ''' </summary>
    Private Sub Form_Show_Taraz4_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Form_Taraze_Vabaste_Hesab.Visible = True Then
        End If
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try
        t1.Text = ""
        t2.Text = ""
        t3.Text = ""
        t4.Text = ""
        t5.Text = ""
        t6.Text = ""
    End Sub

    ''' <summary>
    ''' Does nothing on an empty grid. Otherwise it opens a dialog chosen by the visible settings
    ''' form and, for Form_Taraze_Vabaste_Hesab, by its ComboBox1 index. The checks are not
    ''' exclusive, so several dialogs can open one after another.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If DataGridView1.Rows.Count > 0 Then

            If Form_Taraze_Kol.Visible = True Or (Form_Taraze_Vabaste_Hesab.Visible = True And Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 0) Then
                Form_Daftare_Kol11.ShowDialog()
            End If
            If Form_Taraze_Moein.Visible = True Or (Form_Taraze_Vabaste_Hesab.Visible = True And Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 1) Then
                Form_Daftare_Moen.ShowDialog()
            End If
            If Form_Taraze_Vabaste11.Visible = True Then
                ' The settings form's Tag is passed to the dialog for the duration of ShowDialog
                ' and set back to "0" once the dialog closes.
                Form_Daftare_Vabaste1.Tag = Form_Taraze_Vabaste11.Tag
                Form_Daftare_Vabaste1.ShowDialog()
                Form_Daftare_Vabaste1.Tag = "0"
            End If

            If Form_Taraze_Tafzili.Visible = True Or (Form_Taraze_Vabaste_Hesab.Visible = True And (Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 2 Or Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 3)) Then
                ' Cell 10 is bound to code_m. Val returns 0 for an empty or non-numeric value, and
                ' that case opens Form_Daftare_Moen instead of Form_Daftare_Tafsili.
                If Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) = 0 Then
                    Form_Daftare_Moen.ShowDialog()
                Else
                    Form_Daftare_Tafsili.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Form_Show_Taraz2.print_6()
    End Sub

    ''' <summary>
    ''' Gives the grid, the show button and the navigator the same F6 print and Escape close keys as
    ''' the form itself.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, ButtonX1.KeyUp, BindingNavigator1.KeyUp

        If e.KeyCode = Keys.F6 Then
            Form_Show_Taraz2.print_6()
        End If
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click

    End Sub

    ''' <summary>
    ''' Exports only when the grid has rows, passing an empty string as the second argument.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If DataGridView1.Rows.Count > 0 Then
            ClsFunction.ExportToExcelKoli(Me.DataGridView1, "")
        End If

    End Sub
End Class
