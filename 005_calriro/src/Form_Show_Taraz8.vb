' Displays rows of the DataTable exposed by Form_Show_Taraz2 in DataGridView1, filtered by
' settings read from whichever of five balance forms is visible, and fills eight text boxes with
' column totals. db_show does the work: it builds a RowFilter string, binds the grid to the
' table's DefaultView, maps columns by index, computes four derived columns per row and sums them.
' Nothing is loaded when the form is shown, and the grid stays empty until db_show runs, which
' ButtonX1 triggers. The other handlers close the form, print through Form_Show_Taraz2.print_8,
' export the grid, or open a ledger form chosen by the same visible-form checks. Option Compare
' Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports DevComponents.DotNetBar.Controls


Public Class Form_Show_Taraz8

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering any of the eight total boxes sends focus straight back to the grid, so keyboard
    ''' input never stays in them; their text changes only through db_show and the Shown handler.
    ''' </summary>
    Private Sub TextBoxX5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.Enter, t5.Enter, t3.Enter, t2.Enter, t1.Enter, t6.Enter, t8.Enter, t7.Enter
        Me.DataGridView1.Focus()
    End Sub


    ''' <summary>
    ''' Rebuilds the whole view on each call: it clears the totals, resets and reads the shared
    ''' table, appends filter clauses from each visible balance form, binds the grid, fills columns
    ''' 6 to 9 and writes the totals.
    ''' </summary>
    Sub db_show()
        Try
            ' Any exception from unbinding is swallowed so the refresh carries on.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try
        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        t5.Clear()
        t6.Clear()
        ' Called before Form_Show_Taraz2.table is read below, so whatever it does to that shared
        ' table shows up in this grid.
        Form_Show_Taraz2.reset_table6()
        Dim style As DataGridViewCellStyle
        style = New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        Dim dt As DataTable
        dt = New DataTable
        ' dt is the same DataTable object that Form_Show_Taraz2 exposes, not a copy, so the
        ' RowFilter set later changes that table's DefaultView for any other code that reads it.
        dt = Form_Show_Taraz2.table
        DataGridView1.AlternatingRowsDefaultCellStyle = style
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        Dim shart_mande As String = ""

        '*************************************
        If Form_Taraze_Kol.Visible Then

            ' ComboBox29 picks the balance condition: index 0 keeps rows whose net
            ' (mab_bad+mab_bada) minus (mab_bas+mab_basa) is nonzero, index 1 keeps rows where it
            ' is zero, and any other index adds no condition.
            If Form_Taraze_Kol.ComboBox29.SelectedIndex = 0 Then
                shart_mande = shart_mande & " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) <>0 "
            End If
            If Form_Taraze_Kol.ComboBox29.SelectedIndex = 1 Then
                shart_mande = shart_mande & " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) =0 "
            End If
            ' The range filter applies only when both bounds exceed zero after commas are
            ' stripped; both boxes must hold numbers because And evaluates both CDec calls. The
            ' clause accepts the net on either side, so with 1,000 and 5,000 a row with debit side
            ' 7000 and credit side 4000 (net 3000) passes, and so does a row with net -3000.
            If CDec(Replace(Trim(Form_Taraze_Kol.TextBox9.Text), ",", "").ToString) > 0 And CDec(Replace(Trim(Form_Taraze_Kol.TextBox10.Text), ",", "").ToString) > 0 Then
                shart_mande = shart_mande & " and   ((((mab_bad+mab_bada)- (mab_bas+mab_basa)) >= " & CDec(Replace(Trim(Form_Taraze_Kol.TextBox9.Text), ",", "").ToString) & _
                 "  and ((mab_bad+mab_bada)- (mab_bas+mab_basa))<=  " & CDec(Replace(Trim(Form_Taraze_Kol.TextBox10.Text), ",", "").ToString) & " ) " & _
      "or   (((mab_bas+mab_basa)- (mab_bad+mab_bada)) >= " & CDec(Replace(Trim(Form_Taraze_Kol.TextBox9.Text), ",", "").ToString) & " and ((mab_bas+mab_basa)- (mab_bad+mab_bada)) <=" & CDec(Replace(Trim(Form_Taraze_Kol.TextBox10.Text), ",", "").ToString) & ")) "
            End If
        End If
        '*************************************
        ''''''''''''''''''''''''''''''''''''''''''''moein
        If Form_Taraze_Moein.Visible Then
            ' Same balance and range conditions as the block above, read from Form_Taraze_Moein's
            ' own controls.
            If Form_Taraze_Moein.ComboBox29.SelectedIndex = 0 Then
                shart_mande = shart_mande & " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) <>0 "
            End If
            If Form_Taraze_Moein.ComboBox29.SelectedIndex = 1 Then
                shart_mande = shart_mande & " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) =0 "
            End If
            If CDec(Replace(Trim(Form_Taraze_Moein.TextBox9.Text), ",", "").ToString) > 0 And CDec(Replace(Trim(Form_Taraze_Moein.TextBox10.Text), ",", "").ToString) > 0 Then
                shart_mande = shart_mande & " and  ((((mab_bad+mab_bada)- (mab_bas+mab_basa)) >=  " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox9.Text), ",", "").ToString) & _
                    "  and ((mab_bad+mab_bada)- (mab_bas+mab_basa))<=  " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox10.Text), ",", "").ToString) & " ) " & _
         "or   (((mab_bas+mab_basa)- (mab_bad+mab_bada)) >= " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox9.Text), ",", "").ToString) & " and ((mab_bas+mab_basa)- (mab_bad+mab_bada)) <= " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox10.Text), ",", "").ToString) & ")) "
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''tafzili
        If Form_Taraze_Tafzili.Visible Then
            ' Same pattern again, taken from Form_Taraze_Tafzili.
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 0 Then
                shart_mande = shart_mande & " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) <>0 "
            End If
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 1 Then
                shart_mande = shart_mande & " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) =0 "
            End If
            If CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "").ToString) > 0 And CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "").ToString) > 0 Then
                shart_mande = shart_mande & " and   ((((mab_bad+mab_bada)- (mab_bas+mab_basa)) >=  " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "").ToString) & _
                    "  and ((mab_bad+mab_bada)- (mab_bas+mab_basa))<=  " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "").ToString) & "  ) " & _
                    "or   (((mab_bas+mab_basa)- (mab_bad+mab_bada)) >= " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "").ToString) & " and ((mab_bas+mab_basa)- (mab_bad+mab_bada)) <= " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "").ToString) & ")) "
            End If
        End If
        '''''''''''''''''''''''''''''''anbare
        If Form_Taraze_Vabaste_Hesab.Visible Then
            ' Same pattern, taken from Form_Taraze_Vabaste_Hesab.
            If Form_Taraze_Vabaste_Hesab.ComboBox29.SelectedIndex = 0 Then
                shart_mande = shart_mande & " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) <>0 "
            End If
            If Form_Taraze_Vabaste_Hesab.ComboBox29.SelectedIndex = 1 Then
                shart_mande = shart_mande & " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) =0 "
            End If
            If CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text), ",", "").ToString) > 0 And CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text), ",", "").ToString) > 0 Then
                shart_mande = shart_mande & " and   ((((mab_bad+mab_bada)- (mab_bas+mab_basa)) >= " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text), ",", "").ToString) & _
                                "  and ((mab_bad+mab_bada)- (mab_bas+mab_basa))<=  " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text), ",", "").ToString) & "  ) " & _
                                   "or   (((mab_bas+mab_basa)- (mab_bad+mab_bada)) >= " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text), ",", "").ToString) & _
                                   " and ((mab_bas+mab_basa)- (mab_bad+mab_bada)) <= " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text), ",", "").ToString) & ")) "
            End If
        End If
        '''''''''''''''''''''''''''''''''anbarvabaste11

        If Form_Taraze_Vabaste11.Visible Then
            If Form_Taraze_Vabaste11.ComboBox29.SelectedIndex = 0 Then
                shart_mande = shart_mande & " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) <>0 "
            End If
            If Form_Taraze_Vabaste11.ComboBox29.SelectedIndex = 1 Then
                shart_mande = shart_mande & " and   ((mab_bad+mab_bada)- (mab_bas+mab_basa)) =0 "
            End If
            ' This form keeps its bounds in TextBox19 (lower) and TextBox13 (upper) instead of
            ' TextBox9 and TextBox10; the test and the clause are otherwise the same.
            If CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox19.Text), ",", "").ToString) > 0 And CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox13.Text), ",", "").ToString) > 0 Then
                shart_mande = shart_mande & " and   ((((mab_bad+mab_bada)- (mab_bas+mab_basa)) >=  " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox19.Text), ",", "").ToString) & _
                                "  and ((mab_bad+mab_bada)- (mab_bas+mab_basa))<=  " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox13.Text), ",", "").ToString) & " ) " & _
                                   "or   (((mab_bas+mab_basa)- (mab_bad+mab_bada)) >= " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox19.Text), ",", "").ToString) & _
                                   " and ((mab_bas+mab_basa)- (mab_bad+mab_bada)) <= " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox13.Text), ",", "").ToString) & ")) "
            End If
        End If

        '************************************
        dt = Form_Show_Taraz2.table
        DataGridView1.AlternatingRowsDefaultCellStyle = style
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        ' Every clause in shart_mande starts with " and ", so it appends straight onto this base. The base
        ' drops rows where none of the four amounts is above zero. If several balance forms are
        ' visible, all their clauses are ANDed together.
        dt.DefaultView.RowFilter = " (mab_bada>'0' or mab_basa>'0' or mab_bad>'0' or mab_bas>'0') " & shart_mande
        DataGridView1.DataSource = dt.DefaultView
        DataGridView1.DataSource = dt.DefaultView
        ' With AutoGenerateColumns off, the designer's columns are bound by position, so their
        ' order must match these indexes. Columns 6 to 9 get no data property and are filled by
        ' the loop below.
        DataGridView1.Columns(0).DataPropertyName = ("code_hk")
        DataGridView1.Columns(1).DataPropertyName = ("name_k")
        DataGridView1.Columns(2).DataPropertyName = ("mab_bada")
        DataGridView1.Columns(3).DataPropertyName = ("mab_basa")
        DataGridView1.Columns(4).DataPropertyName = ("mab_bad")
        DataGridView1.Columns(5).DataPropertyName = ("mab_bas")
        DataGridView1.Columns(10).DataPropertyName = ("code_g")
        DataGridView1.Columns(11).DataPropertyName = ("code_k")
        DataGridView1.Columns(12).DataPropertyName = ("code_m")
        DataGridView1.Columns(13).DataPropertyName = ("code_t")
        DataGridView1.Columns(14).DataPropertyName = ("code_t2")
        DataGridView1.Columns(15).DataPropertyName = ("code_goroh")
        DataGridView1.Columns(16).DataPropertyName = ("code_zirgoroh")
        DataGridView1.Columns(17).DataPropertyName = ("code_m1")
        DataGridView1.Columns(18).DataPropertyName = ("code_m2")
        DataGridView1.Columns(19).DataPropertyName = ("code_m3")
        '************************************
        Dim xmab_bad1 As Decimal = 0
        ' Running totals for grid columns 2 to 9, written to t1 through t8 after the loop; they
        ' stay 0 when no rows pass the filter.
        Dim xmab_bas1 As Decimal = 0
        Dim xmab_bada1 As Decimal = 0
        Dim xmab_basa1 As Decimal = 0
        Dim xmab_bd1 As Decimal = 0
        Dim xmab_bs1 As Decimal = 0
        Dim xmande_bad1 As Decimal = 0
        Dim xmande_bas1 As Decimal = 0
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Column 6 is mab_bada plus mab_bad, and column 7 is mab_basa plus mab_bas. Values
                ' are read back as text from the bound cells, so each of the four amount cells
                ' must convert with CDec.
                DataGridView1.Rows(i).Cells(6).Value = (CDec(DataGridView1.Rows(i).Cells(2).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)) ''''''''''''''mab_bd
                DataGridView1.Rows(i).Cells(7).Value = (CDec(DataGridView1.Rows(i).Cells(3).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)) ''''''''''''''''''''''''''mab_bs
                '''''''''''''''''
                If ((CDec(DataGridView1.Rows(i).Cells(2).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)) - (CDec(DataGridView1.Rows(i).Cells(3).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(5).Value.ToString))) > 0 Then
                    ' Only one of columns 8 and 9 holds the net. Example: mab_bada 200, mab_bad
                    ' 300, mab_basa 100 and mab_bas 600 give column 6 = 500, column 7 = 700 and a
                    ' net of -200, so the Else branch sets column 9 to 200 and column 8 to 0.
                    DataGridView1.Rows(i).Cells(8).Value = Math.Abs((CDec(DataGridView1.Rows(i).Cells(2).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)) - (CDec(DataGridView1.Rows(i).Cells(3).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(5).Value.ToString))) ''''''''''''''''''''''''mabd
                    DataGridView1.Rows(i).Cells(9).Value = 0
                Else
                    ' A net of exactly zero also lands here, which leaves both columns 8 and 9 at
                    ' 0.
                    DataGridView1.Rows(i).Cells(9).Value = Math.Abs((CDec(DataGridView1.Rows(i).Cells(2).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)) - (CDec(DataGridView1.Rows(i).Cells(3).Value.ToString) + CDec(DataGridView1.Rows(i).Cells(5).Value.ToString))) ''''''''''''''''''''''''mabs
                    DataGridView1.Rows(i).Cells(8).Value = 0
                End If
                '*************
                xmab_bada1 = xmab_bada1 + CDec(DataGridView1.Rows(i).Cells(2).Value.ToString)
                xmab_basa1 = xmab_basa1 + CDec(DataGridView1.Rows(i).Cells(3).Value.ToString)
                xmab_bad1 = xmab_bad1 + CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)

                xmab_bas1 = xmab_bas1 + CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                ' Columns 6 to 9 are summed after they were written earlier in the same iteration,
                ' so these lines must stay below those assignments.
                xmab_bd1 = xmab_bd1 + CDec(DataGridView1.Rows(i).Cells(6).Value.ToString)
                xmab_bs1 = xmab_bs1 + CDec(DataGridView1.Rows(i).Cells(7).Value.ToString)
                xmande_bad1 = xmande_bad1 + CDec(DataGridView1.Rows(i).Cells(8).Value.ToString)
                xmande_bas1 = xmande_bas1 + CDec(DataGridView1.Rows(i).Cells(9).Value.ToString)
            Next
        End If

        ' Each box shows the total of one column, t1 for column 2 through t8 for column 9;
        ' assigning a Decimal to Text relies on implicit conversion to String.
        t1.Text = xmab_bada1
        t2.Text = xmab_basa1
        t3.Text = xmab_bad1
        t4.Text = xmab_bas1
        t5.Text = xmab_bd1
        t6.Text = xmab_bs1
        t7.Text = xmande_bad1
        t8.Text = xmande_bas1
    End Sub


    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' The grid is filled only on demand here, because the Shown handler below leaves it empty.
        db_show()
    End Sub

    Private Sub Form_Show_Taraz8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' F6 prints through Form_Show_Taraz2.print_8, the same call the print button and the KeyUp
        ' handler make.
        If e.KeyCode = Keys.F6 Then Form_Show_Taraz2.print_8()
    End Sub

    Private Sub Form_Show_Taraz4_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Form_Taraze_Vabaste_Hesab.Visible Then
        End If

        Try
            ' When the form is shown it unbinds the grid and blanks all eight totals, so nothing
            ' appears until db_show runs.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try

        t1.Text = ""
        t2.Text = ""
        t3.Text = ""
        t4.Text = ""
        t5.Text = ""
        t6.Text = ""
        t7.Text = ""
        t8.Text = ""
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If DataGridView1.Rows.Count > 0 Then
            ' The ledger that opens follows the visible balance form: Form_Taraze_Vabaste_Hesab's
            ' ComboBox1 index 0 acts like the Kol form, 1 like Moein, and 2 or 3 like Tafzili. The
            ' checks are independent, so several visible forms open several modal dialogs one
            ' after another.
            If Form_Taraze_Kol.Visible Or (Form_Taraze_Vabaste_Hesab.Visible And Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 0) Then
                Form_Daftare_Kol11.ShowDialog()
            End If
            If Form_Taraze_Moein.Visible Or (Form_Taraze_Vabaste_Hesab.Visible And Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 1) Then Form_Daftare_Moen.ShowDialog()
            If Form_Taraze_Vabaste11.Visible Then
                ' The Vabaste11 form's Tag is handed to the dialog for the duration of ShowDialog,
                ' then set to "0" once the dialog closes.
                Form_Daftare_Vabaste1.Tag = Form_Taraze_Vabaste11.Tag
                Form_Daftare_Vabaste1.ShowDialog()
                Form_Daftare_Vabaste1.Tag = "0"
            End If
            If Form_Taraze_Tafzili.Visible Or (Form_Taraze_Vabaste_Hesab.Visible And (Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 2 Or Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 3)) Then
                ' Column 10 holds code_g of the selected row; Val gives 0 for empty or non-numeric
                ' text, and that routes to Form_Daftare_Moen instead of Form_Daftare_Tafsili.
                If Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) = 0 Then
                    Form_Daftare_Moen.ShowDialog()
                Else
                    Form_Daftare_Tafsili.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Form_Show_Taraz2.print_8()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, ButtonX1.KeyUp, BindingNavigator1.KeyUp
        ' Mirrors the form's KeyDown keys for keys released in the grid, ButtonX1 or the
        ' navigator.
        If e.KeyCode = Keys.F6 Then Form_Show_Taraz2.print_8()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If DataGridView1.Rows.Count > 0 Then
            ' Export runs only when the grid has rows, passing the grid and an empty string to
            ' ClsFunction.ExportToExcelKoli.
            ClsFunction.ExportToExcelKoli(DataGridView1, "")
        End If
    End Sub
End Class
