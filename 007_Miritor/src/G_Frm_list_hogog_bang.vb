' Builds a monthly bank payroll list. The left grid (DataGridView1) offers people eligible for the
' chosen year (t1), month (c1 index plus one) and optional employment code (te1). The right grid
' (DataGridView2) shows people already marked for the list, and print turns it into a report with
' account numbers and amounts. Membership is kept in p_M_Mohasebe_Hogog.noe: '1' means on the list
' and '0' means off it. The move buttons update that column and then rebuild the grids through
' dg1_show, which also calls dg2_show. Text filters are held as SQL fragments in s1–s4 and
' appended to the grid queries.
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource

Public Class G_Frm_list_hogog_bang
    ''' <summary>
    ''' Holds the candidate rows for the left grid. personel_motabar replaces it and dg1_show reads
    ''' it to fill DataGridView1, so personel_motabar must run before the grid is built.
    ''' </summary>
    Private dt_p As New DataTable
    ''' <summary>
    ''' SQL condition fragments, each starting with "and" or left empty. s1 (code) and s2 (name_k)
    ''' filter the candidate query in personel_motabar. s3 (code) and s4 (full name) filter the
    ''' listed-people query in dg2_show. reset empties all four.
    ''' </summary>
    Dim s1, s2, s3, s4 As String
    Public code_sazman As Integer
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sets noe back to '0' for each person in the right grid for the current year and month, and
    ''' for the employment code too when te1 is positive. As a result, the list selection does not
    ''' outlive the form. A failed update for one person is ignored, and the loop goes on to the
    ''' next.
    ''' </summary>
    Private Sub G_Frm_M_Mohasebe_Hogog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DataGridView2.Rows.Count > 0 Then
            For dgcount As Integer = 0 To DataGridView2.Rows.Count - 1
                Try
                    objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='0'  where  code_p=N'" & Replace(Trim(DataGridView2.Rows(dgcount).Cells(0).Value.ToString), "'", "''") & "'" & If(Val(te1.Text) > 0, " and code_estakhdam=" & Val(te1.Text), "") & " and sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)

                Catch ex As Exception
                End Try
            Next

        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form and F6 runs the same report as ToolStripButton7.
    ''' </summary>
    Private Sub Form_M_Mohasebe_Hogog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
    End Sub
    ''' <summary>
    ''' Loads dt_p with people eligible in the given month. They must have monthly information rows
    ''' for that year and month, a row there with sabt='1', and no noe='1' row for that month. The
    ''' s1 and s2 filters also apply. A code_estekhdam of 0 drops the employment filter from every
    ''' part of the query.
    ''' </summary>
    Function personel_motabar(ByVal sal As Integer, ByVal mah As String, ByVal code_estekhdam As Integer) As Boolean
        Dim ch1, ch2 As String
        Dim blnExits As Boolean
        ' A one-digit month gets a leading zero, so month 3 becomes "03". The padded text is also
        ' what goes into the mah_jari comparisons below.
        If Val(mah) < 10 Then
            mah = "0" & mah
        End If
        ch1 = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "01")

        ' Sets the range end by month: 31 for months 1–6, 29 for month 12 and 30 otherwise. For
        ' example, year 1402 and month "03" give the range "1402/03/01" to "1402/03/31". Month
        ' "08" gives an end of "1402/08/30".
        Select Case CInt(Val(mah))
            Case Is < 7
                ch2 = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "31")
            Case 12
                ch2 = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "29")
            Case Else
                ch2 = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "30")
        End Select

        blnExits = False

        dt_p.Rows.Clear()
        If code_estekhdam > 0 Then
            ' The final sabt='1' subquery reads the year and month from t1 and c1 rather than from
            ' the arguments. dg1_show passes those same control values, so the two agree.
            dt_p = objDbfunctions.FunQry(" select code_p,name_k,olaviat,code_estekhdam from personel_motabar_mahane('" & ch1 & "','" & ch2 & "') where code_estekhdam=" & code_estekhdam & s1 & s2 & "and code_p  not in   (select code_p from  p_M_Mohasebe_Hogog where code_estakhdam=" & code_estekhdam & " and sal_jari=" & sal & " and mah_jari=" & mah & " and noe= '" & "1" & "') and code_p   in   (select code_p from  p_Ev_Etelaate_Mahane where code_estekhdam=" & code_estekhdam & " and sal_jari=" & sal & " and mah_jari=" & mah & "  )and code_p  in (select code_p from p_Ev_Etelaate_Mahane where  sabt='1' and sal_jari='" & Val(t1.Text) & "'  and mah_jari='" & Val(c1.SelectedIndex + 1).ToString & "'  ) ", ClsFunction.DataType.DataTable)
        Else
            dt_p = objDbfunctions.FunQry(" select code_p,name_k,olaviat,code_estekhdam from personel_motabar_mahane('" & ch1 & "','" & ch2 & "') where code_p  not in   (select code_p from  p_M_Mohasebe_Hogog where  sal_jari=" & sal & " and mah_jari=" & mah & " and noe= '" & "1" & "')" & s1 & s2 & "   and code_p   in   (select code_p from  p_Ev_Etelaate_Mahane where  sal_jari=" & sal & " and mah_jari=" & mah & "  )and code_p  in (select code_p from p_Ev_Etelaate_Mahane where sabt='1' and sal_jari='" & Val(t1.Text) & "'  and mah_jari='" & Val(c1.SelectedIndex + 1).ToString & "'  ) ", ClsFunction.DataType.DataTable)
        End If
        Return blnExits
    End Function
    ''' <summary>
    ''' Rebuilds the right grid from p_M_Mohasebe_Hogog rows with noe='1' for the selected year and
    ''' month. It joins p_etlate_persnel for the full name and applies the s3 and s4 filters. The
    ''' employment code is added only when te1 is positive. distinct collapses the many rows a
    ''' person has for one month into a single line.
    ''' </summary>
    Private Sub dg2_show()
        Dim dt As New DataTable
        Try
            DataGridView2.Columns.Clear()
        Catch ex As Exception
        End Try
        If Val(te1.Text) > 0 Then
            dt = objDbfunctions.FunQry("SELECT distinct  p_M_Mohasebe_Hogog.code_p, p_etlate_persnel.name_p + N' ' + p_etlate_persnel.family_p AS name_p ,  p_M_Mohasebe_Hogog.olaviat, p_M_Mohasebe_Hogog.code_estakhdam, p_M_Mohasebe_Hogog.sal_jari ,   p_M_Mohasebe_Hogog.mah_jari  FROM         p_M_Mohasebe_Hogog LEFT OUTER JOIN  p_etlate_persnel ON p_M_Mohasebe_Hogog.code_p = p_etlate_persnel.code_p where p_M_Mohasebe_Hogog.noe='1' and p_M_Mohasebe_Hogog.code_estakhdam=" & Val(te1.Text) & " and p_M_Mohasebe_Hogog.sal_jari=" & Val(t1.Text) & " and p_M_Mohasebe_Hogog.mah_jari=" & Val(c1.SelectedIndex) + 1 & " " & s3 & s4 & " ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT distinct  p_M_Mohasebe_Hogog.code_p, p_etlate_persnel.name_p + N' ' + p_etlate_persnel.family_p AS name_p,  p_M_Mohasebe_Hogog.olaviat, p_M_Mohasebe_Hogog.code_estakhdam, p_M_Mohasebe_Hogog.sal_jari,   p_M_Mohasebe_Hogog.mah_jari  FROM         p_M_Mohasebe_Hogog LEFT OUTER JOIN p_etlate_persnel ON p_M_Mohasebe_Hogog.code_p = p_etlate_persnel.code_p where p_M_Mohasebe_Hogog.noe='1' and  p_M_Mohasebe_Hogog.sal_jari=" & Val(t1.Text) & " and p_M_Mohasebe_Hogog.mah_jari=" & Val(c1.SelectedIndex) + 1 & " " & s3 & s4 & " ", ClsFunction.DataType.DataTable)
        End If
        Try
            DataGridView2.DataSource = Nothing
        Catch ex1 As Exception
            Exit Sub
        End Try
        ' With no rows, the grid is left without columns and the count box t5 is cleared.
        If dt.Rows.Count < 1 Then
            t5.Clear()
        Else
            ' The columns are created by hand and AutoGenerateColumns is turned off before
            ' DataSource is set. As a result, only code_p, name_p and the hidden olaviat appear,
            ' bound through DataPropertyName. Here the person code is cell 0, while in the left
            ' grid it is cell 1.
            DataGridView2.Columns.Add("Column0", "کد پرسنل")
            DataGridView2.Columns.Add("Column1", "نام و نام خانوادگی")
            DataGridView2.Columns.Add("Column2", "اولویت")
            DataGridView2.Columns("Column2").Visible = False
            DataGridView2.Columns("Column1").Frozen = True
            DataGridView2.Columns("Column0").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView2.Columns("Column1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView2.Columns(0).Width = 88
            DataGridView2.Columns(1).Width = 270
            DataGridView2.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView2.AutoGenerateColumns = False
            DataGridView2.DataSource = dt
            DataGridView2.Columns(0).DataPropertyName = "code_p"
            DataGridView2.Columns(1).DataPropertyName = "name_p"
            DataGridView2.Columns(2).DataPropertyName = "olaviat"
            ' Clearing the current cell leaves no row preselected after a refresh.
            Try
                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            If DataGridView2.Rows.Count > 0 Then
                t5.Text = DataGridView2.Rows.Count
            Else
                t5.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' F1 opens the employment lookup form and tells it which form called it. Enter or Down moves
    ''' focus on to the year box.
    ''' </summary>
    Private Sub te1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles te1.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "G_Frm_list_hogog_bang"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down) Then
            t1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the left grid and then the right one. First it resolves te1 in p_estekhdam. A
    ''' match shows noe_estekhdam in te2 and filters candidates by that code; otherwise candidates
    ''' from all employment codes are loaded and te2 is cleared.
    ''' </summary>
    Private Sub dg1_show()
        Dim dt As New DataTable
        Dim dgcount As Integer
        Try
            DataGridView1.Columns.Clear()
        Catch ex As Exception
        End Try
        dt = New DataTable
        dt_p.Rows.Clear()

        dt = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(te1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            te2.Text = Trim(dt.Rows(0).Item(0).ToString)
            personel_motabar(CInt(Val(t1.Text)), (c1.SelectedIndex + 1).ToString, CInt(Val(te1.Text)))
        Else
            personel_motabar(CInt(Val(t1.Text)), (c1.SelectedIndex + 1).ToString, 0)
            te2.Clear()
        End If
        Try
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        ' With no candidates, no columns are added to the left grid, but the right grid is still
        ' refreshed.
        If dt_p.Rows.Count < 1 Then
            t6.Clear()
            Call dg2_show()
        Else
            DataGridView1.Columns.Add("Column0", "اولویت")
            DataGridView1.Columns.Add("Column1", "کد پرسنل")
            DataGridView1.Columns.Add("Column2", "نام و نام خانوادگی")
            DataGridView1.Columns("Column2").Frozen = True
            DataGridView1.Columns("Column1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("Column2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(1).Width = 88
            DataGridView1.Columns(2).Width = 270
            DataGridView1.Columns(2).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' The rows are added unbound: olaviat as a number (hidden), then code_p and name_k
            ' trimmed as text. Sorting by column 1 therefore orders person codes as strings.
            If dt_p.Rows.Count > 0 Then
                For dgcount = 0 To dt_p.Rows.Count - 1
                    Me.DataGridView1.Rows.Add(Val(dt_p.Rows(dgcount).Item(2).ToString), Trim(dt_p.Rows(dgcount).Item(0).ToString), Trim(dt_p.Rows(dgcount).Item(1).ToString))
                Next
            End If
            Me.DataGridView1.Columns("Column0").Visible = False

            ' The right grid is rebuilt here so both grids reflect the same year, month and
            ' filters. Both are then sorted by column 1, which is the person code on the left and
            ' the name on the right.
            Call dg2_show()
            Try
                DataGridView1.Sort(DataGridView1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
                DataGridView2.Sort(DataGridView2.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            Catch ex As Exception

            End Try
            Try
                DataGridView2.CurrentRow.Selected = False
            Catch ex2 As Exception
            End Try
            If DataGridView1.Rows.Count > 0 Then
                t6.Text = DataGridView1.Rows.Count
            Else
                t6.Clear()
            End If
            ' All rows are deselected, so ButtonX5 reports an error until the user picks exactly
            ' one row.
            Try
                For dg_count As Integer = 0 To DataGridView1.Rows.Count - 1
                    DataGridView1.Rows(dg_count).Selected = False
                Next
            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub te1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles te1.TextChanged
        Call dg1_show()
    End Sub
    ''' <summary>
    ''' Clears the filters and search boxes and sets the year and month from the Shamsi form of
    ''' dRemoteDate. Characters 1–4 become the year, and characters 6–7 minus one become the month
    ''' index, so a month part of "05" selects index 4. Changing te1, t1 and c1 each raises its
    ''' change handler, and each of those refreshes the grids.
    ''' </summary>
    Private Sub reset()
        Me.s1 = ""
        Me.s2 = ""
        Me.s3 = ""
        Me.s4 = ""
        t3.Clear()
        t4.Clear()
        t7.Clear()
        t8.Clear()
        te1.Clear()
        t4.Clear()
        te1.Focus()
        t1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        c1.SelectedIndex = CInt(Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1)
    End Sub
    Private Sub G_Frm_M_Mohasebe_Hogog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call reset()
        ' One style object is shared by both grids, so both show the same alternating row colour.
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        DataGridView2.AlternatingRowsDefaultCellStyle = alternatingCellStyle
    End Sub
    ''' <summary>
    ''' Moves the current row of the left grid to the list by setting noe='1' for that person code
    ''' in the selected month. The update does not filter by employment code. The refresh then
    ''' removes the person from the candidates and shows them on the right.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        If DataGridView1.SelectedRows.Count = 1 Then
            Try
                objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='1'  where  code_p=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString), "'", "''") & "'  and sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)

            Catch ex As Exception
            End Try
            Call dg1_show()
            Call dg2_show()
        Else
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
        End If
    End Sub
    ''' <summary>
    ''' Takes the current right-grid person off the list by setting noe='0' for the month. dg1_show
    ''' rebuilds both grids, so the person reappears among the candidates if they are still
    ''' eligible.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If DataGridView2.SelectedRows.Count = 1 Then
            Try
                objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='0'  where  code_p=N'" & Replace(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
            Catch ex As Exception
            End Try
            Call dg1_show()
        Else
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
        End If
    End Sub
    ''' <summary>
    ''' Records a header row for the employment code, year and month with sabt and flag set to '0'.
    ''' A failing insert, such as a repeated header, is ignored. Every candidate on the left is then
    ''' marked noe='1'. These updates have no Try, so a failing query stops the loop and the
    ''' exception reaches the caller.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Dim dgcount As Integer
        Try
            objDbfunctions.funNonQry("insert into p_M_Mohasebe_Hogog_sarbarg ( code_estakhdam, sal_jari, mah_jari, sabt,flag)values(" & Val(te1.Text) & ", " & Val(t1.Text) & "," & Val(c1.SelectedIndex) + 1 & ",'0','0') ")
        Catch ex As Exception
        End Try

        If DataGridView1.Rows.Count > 0 Then
            For dgcount = 0 To DataGridView1.Rows.Count - 1
                objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='1'  where  code_p=N'" & Replace(Trim(DataGridView1.Rows(dgcount).Cells(1).Value.ToString), "'", "''") & "' and sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
            Next
            Call dg1_show()
            Call dg2_show()
        End If
    End Sub
    ''' <summary>
    ''' Sets noe='0' for each person in the right grid for the month, emptying the list. A single
    ''' dg1_show then refreshes both grids.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If DataGridView2.Rows.Count > 0 Then
            For dgcount As Integer = 0 To DataGridView2.Rows.Count - 1
                Try
                    objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='0'  where  code_p=N'" & Replace(Trim(DataGridView2.Rows(dgcount).Cells(0).Value.ToString), "'", "''") & "'  and sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
                Catch ex As Exception
                End Try
            Next
            Call dg1_show()
        End If
    End Sub
    ''' <summary>
    ''' Right arrow leaves the grid for the name search box t4, dropping the row highlight first.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            t4.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Right arrow leaves the grid for the name search box t8, dropping the row highlight first.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView2.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            t8.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Sorting can reselect the current row, so the highlight is removed again after each sort.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The two right-grid search boxes exclude each other. Entering one clears the other, and that
    ''' clearing runs its TextChanged handler, which empties its fragment. As a result, only one of
    ''' s3 and s4 filters at a time.
    ''' </summary>
    Private Sub t8_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t8.Enter
        t7.Clear()
    End Sub
    Private Sub t7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.Enter
        t8.Clear()
    End Sub
    ''' <summary>
    ''' Enter jumps into the right grid and selects its first row. With an empty grid, Rows(0)
    ''' throws and the Try simply leaves focus in the grid.
    ''' </summary>
    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Try
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.CurrentRow.Selected = True
            Catch ex1 As Exception
            End Try

        End If
        If e.KeyCode = Keys.Right Then
            t7.Focus()
        End If
    End Sub
    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Try
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.CurrentRow.Selected = True
            Catch ex1 As Exception
            End Try
        End If
        If e.KeyCode = Keys.Left Then
            t8.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The same exclusion applies to t3 and t4 and the fragments s1 and s2, which filter the left
    ''' grid.
    ''' </summary>
    Private Sub t4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.Enter
        t3.Clear()
    End Sub
    Private Sub t3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.Enter
        t4.Clear()
    End Sub
    ''' <summary>
    ''' Enter moves into the left grid and selects its first row. An empty grid throws, and the Try
    ''' absorbs that.
    ''' </summary>
    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Try
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.CurrentRow.Selected = True
            Catch ex1 As Exception
            End Try
        End If
        If e.KeyCode = Keys.Right Then
            t3.Focus()
        End If
    End Sub
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Try
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.CurrentRow.Selected = True
            Catch ex1 As Exception
            End Try
        End If
        If e.KeyCode = Keys.Left Then
            t4.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Typing "12" gives s1 = " and code_p like N'%12%' ", a substring match. Single quotes in the
    ''' text are doubled so they stay inside the literal.
    ''' </summary>
    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        If Trim(t3.Text) <> "" Then
            s1 = "  and  code_p  like N'%" & Replace(Trim(t3.Text), "'", "''") & "%' "
        Else
            s1 = ""
        End If
        Call dg1_show()
    End Sub
    Private Sub t4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        If Trim(t4.Text) <> "" Then
            s2 = "  and  name_k  like N'%" & Replace(Trim(t4.Text), "'", "''") & "%' "
        Else
            s2 = ""
        End If
        Call dg1_show()
    End Sub
    ''' <summary>
    ''' s3 names the table because the right-grid query joins p_etlate_persnel, which also has a
    ''' code_p column.
    ''' </summary>
    Private Sub t7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        If Trim(t7.Text) <> "" Then
            s3 = "  and  p_M_Mohasebe_Hogog.code_p  like N'%" & Replace(Trim(t7.Text), "'", "''") & "%' "
        Else
            s3 = ""
        End If
        Call dg2_show()
    End Sub
    ''' <summary>
    ''' s4 matches against first name and family name joined by a space, the same form dg2_show
    ''' displays.
    ''' </summary>
    Private Sub t8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        If Trim(t8.Text) <> "" Then
            s4 = "  and  (p_etlate_persnel.name_p+ ' ' + p_etlate_persnel.family_p)  like N'%" & Replace(Trim(t8.Text), "'", "''") & "%' "
        Else
            s4 = ""
        End If
        Call dg2_show()

    End Sub
    ''' <summary>
    ''' A new year or month changes every query, so both grids are rebuilt.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Call dg1_show()
    End Sub
    Private Sub c1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        Call dg1_show()
    End Sub
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then
            te1.Focus()
        End If
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down) Then
            c1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Right returns to the year box. Enter or Left moves on to the bank code box, and setting
    ''' e.Handled keeps the combo box from acting on those keys.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            Try
                TextboxX_fensaroAll2.Focus()
            Catch ex As Exception
            End Try
        End If

    End Sub
    ''' <summary>
    ''' The count boxes t5 and t6 only display totals, so focus is passed to BindingNavigator1
    ''' whenever either is entered.
    ''' </summary>
    Private Sub t6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.Enter, t6.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub
    ''' <summary>
    ''' Builds the bank list report from the people in the right grid. A person is included only
    ''' when an account number is found. Amounts, signers and header texts are then set as report
    ''' parameters, and the report is shown modally in Form_gozaresh.
    ''' </summary>
    Private Sub print()
        If DataGridView2.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
            Exit Sub
        End If
        Dim dt, dt2 As System.Data.DataTable
        Dim ds As New DataSet1
        Dim rpt As rep_list_hogog_bang
        Dim samat1, samat2, samat3, name1, name2, name3, shomare_hesab, date1 As String
        Dim magdar_list_check As Integer
        For dg As Integer = 0 To DataGridView2.Rows.Count - 1
            shomare_hesab = ""
            magdar_list_check = 0
            Dim dt1 As New DataTable
            dt = New DataTable
            ' The amount is the magdar of the person's sum_daryafti row for the month, converted
            ' with Val and CInt, or 0 when no such row exists.
            dt = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where  code_p=N'" & Replace(Trim(DataGridView2.Rows(dg).Cells(0).Value.ToString), "'", "''") & "'  and sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and noe_amalkar='" & "sum_daryafti" & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                magdar_list_check = CInt(Val(dt.Rows(0).Item(0).ToString))
            End If
            Dim sh_bank As String = ""
            ' A bank filter is added only when the bank code has resolved to a branch name in
            ' TextboxX_fensaroAll3.
            If Trim(TextboxX_fensaroAll3.Text) <> "" Then
                sh_bank = " and code_sazeman='" & Replace(Trim(TextboxX_fensaroAll2.Text), "'", "''") & "'"
            End If

            ' The account used is the one whose tarikh_ejra is the latest on or before the first
            ' day of the selected month. The max date is taken across all banks, but sh_bank
            ' filters only the outer select. So when a person's newest row belongs to another
            ' bank, no account is found and that person is left out.
            dt1 = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where  code_p=N'" & Replace(Trim(DataGridView2.Rows(dg).Cells(0).Value.ToString), "'", "''") & "' and tarikh_ejra <='" & Replace(Trim(t1.Text), "'", "''") & "/" & DateFunction.set_mah(Val(c1.SelectedIndex) + 1).ToString & "/" & "01" & "' " & sh_bank & " and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where  code_p=N'" & Replace(Trim(DataGridView2.Rows(dg).Cells(0).Value.ToString), "'", "''") & "' and tarikh_ejra <='" & Replace(Trim(t1.Text), "'", "''") & "/" & DateFunction.set_mah(Val(c1.SelectedIndex) + 1).ToString & "/" & "01" & "' )", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                shomare_hesab = Trim(dt1.Rows(0).Item(0).ToString)
            End If
            ' The row number is the grid position plus one and is not recounted. If the second
            ' person has no account, the report numbers the rest 1, 3 and so on.
            If shomare_hesab <> "" Then
                ds.Tables("list_hogog_bang").Rows.Add(dg + 1, Trim(DataGridView2.Rows(dg).Cells(0).Value.ToString), Trim(DataGridView2.Rows(dg).Cells(1).Value.ToString), shomare_hesab, magdar_list_check)
            End If
        Next
        rpt = New rep_list_hogog_bang
        rep_set.seting(rpt)
        rpt.SetDataSource(ds)
        samat1 = ""
        samat2 = ""
        samat3 = ""
        name1 = ""
        name2 = ""
        name3 = ""
        dt2 = New DataTable

        date1 = Trim(t1.Text) & "/" & DateFunction.set_mah(Val(c1.SelectedIndex) + 1).ToString & "/01"
        date1 = set_data.date_roze
        ' Signers are looked up as of set_data.date_roze. Each of the three queries fills one
        ' position and name pair from the rows valid on that day, and a slot stays empty when none
        ' is found.
        dt2 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date1 & "' and date_ta>='" & date1 & "' and amzakonade=N'اول'", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            samat1 = Trim(dt2.Rows(0).Item(0).ToString)
            name1 = Trim(dt2.Rows(0).Item(1).ToString)
        End If
        dt2 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date1 & "' and date_ta>='" & date1 & "' and amzakonade=N'دوم'", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            samat2 = Trim(dt2.Rows(0).Item(0).ToString)
            name2 = Trim(dt2.Rows(0).Item(1).ToString)
        End If
        dt2 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date1 & "' and date_ta>='" & date1 & "' and amzakonade=N'سوم'", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            samat3 = Trim(dt2.Rows(0).Item(0).ToString)
            name3 = Trim(dt2.Rows(0).Item(1).ToString)
        End If
        rpt.SetParameterValue("samat1", samat1)
        rpt.SetParameterValue("name1", name1)
        rpt.SetParameterValue("samat2", samat2)
        rpt.SetParameterValue("name2", name2)
        rpt.SetParameterValue("samat3", samat3)
        rpt.SetParameterValue("name3", name3)
        ' When TextboxX_fensaroAll1 holds a bank name, the title uses it. Otherwise a fixed
        ' bank-list title is used, with the empty text appended.
        If Trim(TextboxX_fensaroAll1.Text) <> "" Then
            rpt.SetParameterValue("list", "لیست حقوق " & Trim(TextboxX_fensaroAll1.Text))
        Else
            rpt.SetParameterValue("list", "لیست حقوق بانک " & Trim(TextboxX_fensaroAll1.Text))
        End If
        rpt.SetParameterValue("sal", Trim(t1.Text))
        rpt.SetParameterValue("mah", Trim(DateFunction.set_name_mah(CStr(c1.SelectedIndex + 1)).ToString))
        rpt.SetParameterValue("estakhdam", Trim(te2.Text))
        rpt.SetParameterValue("shercat", Trim(set_data.name_shercat))
        rpt.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        ' The viewer is shown modally. Afterwards the source is detached before the report is
        ' closed and disposed, so the shared viewer form keeps no reference to a disposed report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rpt.Close()
        rpt.Dispose()

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Call print()
    End Sub

    ''' <summary>
    ''' F1 opens the organisation lookup with this form's name. Up returns to the month box, and
    ''' Enter or Down moves to the first cell of the left grid, with the Try covering an empty grid.
    ''' </summary>
    Private Sub TextboxX_fensaroAll2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll2.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Sazeman.frm_name = "Frm_list_hogog_bang"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            c1.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            e.Handled = True
            Try
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex1 As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Resolves the typed code against active organisations of the bank type, taking the first
    ''' branch by code_shobe. name_sazeman goes to TextboxX_fensaroAll1 and name_shobe to
    ''' TextboxX_fensaroAll3. With no match both are cleared, which also removes the bank filter and
    ''' the bank name from print.
    ''' </summary>
    Private Sub TextboxX_fensaroAll2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll2.TextChanged

        Dim dtx As New DataTable
        dtx = objDbfunctions.FunQry("SELECT name_shobe,shomare_shobe,name_sazeman,code_sazeman,code_shobe from p_sazeman_show where noe = N'" & "بانک" & "' and geyre_faal='" & "0" & "' and code_sazeman='" & Val(TextboxX_fensaroAll2.Text) & "' order by code_shobe", ClsFunction.DataType.DataTable)
        If dtx.Rows.Count > 0 Then
            TextboxX_fensaroAll1.Text = Trim(dtx.Rows(0).Item(2).ToString)
            TextboxX_fensaroAll3.Text = Trim(dtx.Rows(0).Item(0).ToString)
        Else
            TextboxX_fensaroAll1.Text = ""
            TextboxX_fensaroAll3.Text = ""
        End If
    End Sub

End Class
