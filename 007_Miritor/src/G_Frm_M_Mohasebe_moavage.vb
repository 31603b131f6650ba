''' <summary>
''' Lets the user pick which staff of one employment code (te1) go into the arrears calculation for
''' a Shamsi year (t1) and month (c1), by moving people between two grids. DataGridView1 is filled
''' by dg1_show from personel_motabar with eligible people not yet recorded in p_M_Mohasebe_Moavage
''' for that code, year and month. DataGridView2 is filled by dg2_show with those already recorded,
''' so a person shows in at most one list. The add buttons insert rows and the remove buttons delete
''' them, then the grids are rebuilt. The filter boxes t3/t4 and t7/t8 write SQL fragments into
''' s1–s4, which the two queries append, and each change of te1, t1, c1 or a filter box reruns
''' dg1_show or dg2_show.
''' </summary>
Public Class G_Frm_M_Mohasebe_moavage
    ''' <summary>
    ''' Result of personel_motabar, which dg1_show reads to fill DataGridView1. dg1_show clears it
    ''' when the employment code is unknown, so the left grid then stays empty.
    ''' </summary>
    Dim dt_p As New DataTable
    ''' <summary>
    ''' SQL WHERE fragments built by the filter boxes: s1 (t3) and s2 (t4) narrow the left query,
    ''' and s3 (t7) and s4 (t8) narrow the right one. Each is empty or begins with "and", so it can
    ''' be appended directly, and reset sets all four back to empty.
    ''' </summary>
    Dim s1, s2, s3, s4 As String

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub Form_M_Mohasebe_Hogog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Fills dt_p with the people of employment code code_estekhdam who are eligible for the month,
    ''' less those already recorded for that code, year and month. The Boolean result stays False,
    ''' and callers read dt_p instead. mah arrives as text because dg1_show passes c1.SelectedIndex
    ''' + 1.
    ''' </summary>
    Function personel_motabar(ByVal sal As Integer, ByVal mah As String, ByVal code_estekhdam As Integer) As Boolean
        Dim amek, ayan As String
        ' Pads a one-digit month so the dates read yyyy/mm/dd; for example, 8 becomes "08".
        If Val(mah) < 10 Then
            mah = "0" + mah
        End If

        ' These are the first and last day of the month passed to personel_motabar_moavage: months
        ' 1–6 end on 31, month 12 on 29 and months 7–11 on 30. For sal 1402 and mah 8 this gives
        ' 1402/08/01 to 1402/08/30.
        ayan = Trim(Trim(sal.ToString) + "/" + Trim(mah.ToString) + "/01")
        Select Case Val(mah)
            Case Is < 7
                amek = Trim(Trim(sal.ToString) + "/" + Trim(mah.ToString) + "/31")
            Case 12
                amek = Trim(Trim(sal.ToString) + "/" + Trim(mah.ToString) + "/29")
            Case Else
                amek = Trim(Trim(sal.ToString) + "/" + Trim(mah.ToString) + "/30")
        End Select

        personel_motabar = False
        dt_p.Rows.Clear()
        ' The NOT IN subquery removes anyone already in p_M_Mohasebe_Moavage for the same code,
        ' year and month, which is what makes a person leave this list once added. s1 and s2 add
        ' the code and name filters. Columns come back as code_p, name_k and olaviat in the
        ' positions dg1_show reads by index.
        dt_p = objDbfunctions.FunQry(" select code_p,name_k,olaviat,code_estekhdam from personel_motabar_moavage('" + ayan + "','" + amek + "') where code_estekhdam" & "=" & code_estekhdam & s1 & s2 & "and code_p " & " not in   (select code_p from  p_M_Mohasebe_Moavage where code_estakhdam" & "=" & code_estekhdam & " and sal_jari" & "=" & sal & " and mah_jari=" & mah & " ) ", ClsFunction.DataType.DataTable)

    End Function

    Private Sub dg2_show()
        Try
            Me.DataGridView2.Columns.Clear()
        Catch ex As Exception

        End Try
        Dim dt2 As New DataTable
        ' The left join lets a recorded code_p with no p_etlate_persnel row still appear, with an
        ' empty name. DISTINCT folds identical result rows into one.
        dt2 = objDbfunctions.FunQry("SELECT distinct  p_M_Mohasebe_Moavage.code_p, p_etlate_persnel.name_p + N' ' + p_etlate_persnel.family_p AS name_p," & _
        "   p_M_Mohasebe_Moavage.code_estakhdam, p_M_Mohasebe_Moavage.sal_jari,   p_M_Mohasebe_Moavage.mah_jari " & _
        " FROM         p_M_Mohasebe_Moavage LEFT OUTER JOIN p_etlate_persnel ON p_M_Mohasebe_Moavage.code_p = p_etlate_persnel.code_p where " & _
        " p_M_Mohasebe_Moavage.code_estakhdam" & "=" & Val(te1.Text) & " and p_M_Mohasebe_Moavage.sal_jari" & "=" & Val(t1.Text) & " and p_M_Mohasebe_Moavage.mah_jari" & "=" & Val(c1.SelectedIndex) + 1 & " " & s3 & s4 & " ", ClsFunction.DataType.DataTable)
        Try
            Me.DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' When nothing is recorded, the grid is left with no columns, which is why callers that
        ' sort or index its columns wrap that in Try.
        If dt2.Rows.Count < 1 Then
            t5.Clear()
            Exit Sub
        End If

        ' Column 0 must stay code_p, because ButtonX3 and ButtonX2 read the code to delete from
        ' Cells(0).
        Me.DataGridView2.Columns.Add("Column0", "کد پرسنل")
        Me.DataGridView2.Columns.Add("Column1", "نام و نام خانوادگی")
        Me.DataGridView2.Columns.Add("Column2", "اولویت")
        Me.DataGridView2.Columns("Column2").Visible = False
        Me.DataGridView2.Columns("Column1").Frozen = True
        Me.DataGridView2.Columns("Column0").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.Columns("Column1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView2.Columns(0).Width = 88
        Me.DataGridView2.Columns(1).Width = 270
        Me.DataGridView2.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' This is turned off before binding so that only these hand-made columns appear, each tied
        ' to a field through DataPropertyName below.
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.DataSource = dt2
        Me.DataGridView2.Columns(0).DataPropertyName = "code_p"
        Me.DataGridView2.Columns(1).DataPropertyName = "name_p"
        Me.DataGridView2.Columns(2).DataPropertyName = "olaviat"
        Try
            ' Leaves no cell current, so no row looks selected until the user picks one.
            Me.DataGridView2.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        If Me.DataGridView2.Rows.Count > 0 Then
            t5.Text = Me.DataGridView2.Rows.Count
        Else
            t5.Clear()
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the employment-code lookup, and frm_name tells it which form called it. Enter or
    ''' Down goes on to the year only when te2 holds a type name, which dg1_show sets only when te1
    ''' matches a row in p_estekhdam; otherwise an error is shown and the lookup opens.
    ''' </summary>
    Private Sub te1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles te1.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "G_Frm_M_Mohasebe_moavage"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(te2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد استخدام را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                F1_Frm_estekhdam1.frm_name = "G_Frm_M_Mohasebe_moavage"
                F1_Frm_estekhdam1.ShowDialog()
                F1_Frm_estekhdam1.Dispose()
            Else
                t1.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 from the current employment code, year and month, and ends by calling
    ''' dg2_show, so any change that calls it refreshes both grids. Rows are added one by one rather
    ''' than bound, with priority, code and name in columns 0–2.
    ''' </summary>
    Private Sub dg1_show()
        Try
            Me.DataGridView1.Columns.Clear()
        Catch ex As Exception

        End Try
        Dim dt2 As New DataTable
        Dim i As Integer
        dt_p.Rows.Clear()

        ' Checks that the employment code exists and fetches its type name for te2;
        ' personel_motabar runs only if the code is found.
        dt2 = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(te1.Text) & "'  ", ClsFunction.DataType.DataTable)

        If dt2.Rows.Count > 0 Then
            te2.Text = Trim(dt2.Rows(0).Item(0).ToString)
            personel_motabar(Val(t1.Text), c1.SelectedIndex + 1, Val(te1.Text))
        Else
            dt_p.Rows.Clear()
            te2.Clear()
        End If
        Try
            Me.DataGridView1.DataSource = Nothing
            Me.DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        ' With no eligible people or no code, the left grid keeps no columns, but the right grid
        ' is still refreshed for the same code, year and month.
        If dt_p.Rows.Count < 1 Or Val(te1.Text) < 1 Then
            t6.Clear()
            dg2_show()
            Exit Sub
        End If


        Me.DataGridView1.Columns.Add("Column0", "اولویت")
        Me.DataGridView1.Columns.Add("Column1", "کد پرسنل")
        Me.DataGridView1.Columns.Add("Column2", "نام و نام خانوادگی")
        Me.DataGridView1.Columns("Column2").Frozen = True
        Me.DataGridView1.Columns("Column1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.Columns("Column2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(1).Width = 88
        Me.DataGridView1.Columns(2).Width = 270
        Me.DataGridView1.Columns(2).DefaultCellStyle.WrapMode = DataGridViewTriState.True

        If dt_p.Rows.Count > 0 Then

            For i = 0 To dt_p.Rows.Count - 1
                ' dt_p holds code_p, name_k and olaviat in its columns 0–2, and they are placed
                ' here as olaviat, code, name. That makes Cells(1) the code that ButtonX5 and
                ' ButtonX4 insert.
                Me.DataGridView1.Rows.Add(Val(dt_p.Rows(i).Item(2).ToString), Trim(dt_p.Rows(i).Item(0).ToString), Trim(dt_p.Rows(i).Item(1).ToString))

            Next i
        End If
        Me.DataGridView1.Columns("Column0").Visible = False
        dg2_show()
        Try
            ' Both grids are ordered by column 1, which is the code in the left grid and the name
            ' in the right. The Try covers a right grid that dg2_show left without columns.
            Me.DataGridView1.Sort(Me.DataGridView1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            Me.DataGridView2.Sort(Me.DataGridView2.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
        Catch ex As Exception
        End Try
        Try
            Me.DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        If Me.DataGridView1.Rows.Count > 0 Then
            t6.Text = Me.DataGridView1.Rows.Count
        Else
            t6.Clear()
        End If
        ' Clears every selection, so ButtonX5, which needs exactly one selected row, asks the user
        ' to pick one instead of acting on a row selected by default.
        Try
            For i = 0 To Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Rows(i).Selected = False
            Next i
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every edit to the employment code, including the clear in reset, re-queries both grids.
    ''' </summary>
    Private Sub te1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles te1.TextChanged
        dg1_show()
    End Sub

    ''' <summary>
    ''' Returns the form to blank filters and the current Shamsi month. Clearing te1 and setting t1
    ''' and c1 each fire their change handlers, so the grids are refilled more than once here.
    ''' </summary>
    Private Sub reset()
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        t3.Clear()
        t4.Clear()
        t7.Clear()
        t8.Clear()
        te1.Clear()
        t4.Clear()
        te1.Focus()
        ' The year is read from characters 1–4 and the month from characters 6–7 of the converted
        ' server date. The month becomes a zero-based index, so month 8 selects index 7.
        t1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)

        c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        c3.SelectedIndex = 0
    End Sub

    Private Sub G_Frm_M_Mohasebe_Hogog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        Dim dgvCellStyle As New DataGridViewCellStyle
        dgvCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle
        DataGridView2.AlternatingRowsDefaultCellStyle = dgvCellStyle
    End Sub

    ''' <summary>
    ''' Returns the next id for p_M_Mohasebe_Moavage: the highest id plus one. On an empty table MAX
    ''' returns one NULL row whose text is empty, so Val gives 0 and the result is 1. It is read
    ''' once per insert, so in ButtonX4 each row sees the id written by the row before.
    ''' </summary>
    Private Function max_id() As Double
        Dim dt_m As New DataTable
        max_id = 1
        dt_m = objDbfunctions.FunQry("select max(id) from p_M_Mohasebe_Moavage ", ClsFunction.DataType.DataTable)
        If dt_m.Rows.Count > 0 Then
            max_id = Val(dt_m.Rows(0).Item(0).ToString) + 1
        End If
    End Function

    ''' <summary>
    ''' Records the single selected person of the left grid for the current code, year and month,
    ''' then refreshes the grids so the person moves from left to right.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        If Me.DataGridView1.SelectedRows.Count = 1 Then
            Try

                Dim Insert As New SqlClient.SqlCommand
                Insert.Connection = ClsFunction.setcon()
                Insert.CommandText = "insert into p_M_Mohasebe_Moavage( id,code_estakhdam, sal_jari, mah_jari,code_p)values( @id,@code_estakhdam," & " @sal_jari, @mah_jari, @code_p)"
                Insert.Parameters.AddWithValue("@id", max_id())
                Insert.Parameters.AddWithValue("@code_estakhdam", Val(te1.Text))
                Insert.Parameters.AddWithValue("@sal_jari", Val(t1.Text))
                Insert.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
                ' Takes the code from the current row, column 1 of the left grid.
                Insert.Parameters.AddWithValue("@code_p", Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString))
                ' A failed insert is swallowed and the grids are refreshed anyway, so the person
                ' simply stays in the left list.
                Insert.ExecuteNonQuery()

            Catch ex As Exception

            End Try
            dg1_show()
            dg2_show()


        Else
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected person's record for the current code, year and month. dg1_show then
    ''' refreshes both grids, which puts the person back on the left if still eligible.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If Me.DataGridView2.SelectedRows.Count = 1 Then
            Try
                ' Quotes in the code are doubled so the value stays inside the N'...' literal.
                objDbfunctions.FunQry(" delete from  p_M_Mohasebe_Moavage where  code_p=N'" & Replace(Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estakhdam=" & Val(te1.Text) & " and sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
            Catch ex As Exception
            End Try
            dg1_show()

        Else
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Records every row currently in the left grid, so with a t3 or t4 filter active only the
    ''' filtered people are added. Each row gets its own command and id.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        If (Me.DataGridView1.Rows.Count > 0) Then
            Dim f As Integer
            For f = 0 To Me.DataGridView1.Rows.Count - 1
                Try
                    Dim Insert As New SqlClient.SqlCommand
                    Insert.Connection = ClsFunction.setcon()
                    Insert.CommandText = "insert into p_M_Mohasebe_Moavage( id,code_estakhdam, sal_jari, mah_jari,code_p)values( @id,@code_estakhdam," & " @sal_jari, @mah_jari, @code_p)"
                    Insert.Parameters.AddWithValue("@id", max_id())
                    Insert.Parameters.AddWithValue("@code_estakhdam", Val(te1.Text))
                    Insert.Parameters.AddWithValue("@sal_jari", Val(t1.Text))
                    Insert.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
                    Insert.Parameters.AddWithValue("@code_p", Trim(Me.DataGridView1.Rows(f).Cells(1).Value.ToString))
                    Insert.ExecuteNonQuery()

                Catch ex As Exception

                End Try
            Next
            dg1_show()
            dg2_show()
        End If
    End Sub

    ''' <summary>
    ''' Deletes every person currently in the right grid, so a t7 or t8 filter limits which records
    ''' are removed.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If (Me.DataGridView2.Rows.Count > 0) Then
            Dim f As Integer
            For f = 0 To Me.DataGridView2.Rows.Count - 1
                Try
                    objDbfunctions.FunQry(" delete from  p_M_Mohasebe_Moavage  where  code_p=N'" & Replace(Trim(Me.DataGridView2.Rows(f).Cells(0).Value.ToString), "'", "''") & "' and code_estakhdam=" & Val(te1.Text) & " and sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
                Catch ex As Exception
                End Try
            Next
            dg1_show()
        End If
    End Sub

    ''' <summary>
    ''' Right arrow leaves the grid for the name filter t4, dropping the selection so a later button
    ''' click does not act on it.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                Me.DataGridView1.CurrentRow.Selected = False

            Catch ex As Exception

            End Try
            t4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Does the same for the right grid, moving to its name filter t8.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                Me.DataGridView2.CurrentRow.Selected = False

            Catch ex As Exception

            End Try
            t8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sorting keeps the current row selected; clearing it keeps an explicit pick necessary before
    ''' ButtonX5 or ButtonX3 act.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            Me.DataGridView1.CurrentRow.Selected = False

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            Me.DataGridView2.CurrentRow.Selected = False

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Entering one filter box of a pair clears the other, so only one of s3 and s4 is active at a
    ''' time. The clear fires that box's TextChanged, which empties its fragment and refreshes the
    ''' grid.
    ''' </summary>
    Private Sub t8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t8.Enter
        t7.Clear()
    End Sub

    Private Sub t7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.Enter
        t8.Clear()
    End Sub

    ''' <summary>
    ''' Enter jumps to the first row of the right grid and selects it, and the Try covers an empty
    ''' grid where Rows(0) fails. Right moves to the code filter t7.
    ''' </summary>
    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView2.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Try
                Me.ActiveControl = Me.DataGridView2
                Me.DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                Me.DataGridView2.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Right Then
            t7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Works like t8_KeyDown, except that Left goes back to t8.
    ''' </summary>
    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView2.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Try
                Me.ActiveControl = Me.DataGridView2
                Me.DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                Me.DataGridView2.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Left Then
            t8.Focus()
        End If

    End Sub

    ''' <summary>
    ''' t3 and t4 form the same one-at-a-time pair for the left grid.
    ''' </summary>
    Private Sub t4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.Enter
        t3.Clear()
    End Sub

    Private Sub t3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.Enter
        t4.Clear()
    End Sub

    ''' <summary>
    ''' Enter selects the first left-grid row, and Right moves to t3.
    ''' </summary>
    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Try
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                Me.DataGridView1.CurrentRow.Selected = True
            Catch ex As Exception

            End Try

        End If
        If e.KeyCode = Keys.Right Then
            t3.Focus()
        End If
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Try
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                Me.DataGridView1.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Left Then
            t4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters the left list by a substring of code_p, with quotes doubled so the typed text stays
    ''' within the N'...' literal.
    ''' </summary>
    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        If Trim(t3.Text) <> "" Then
            s1 = "  and  code_p " & " like N'%" & Replace(Trim(t3.Text), "'", "''") & "%' "
        Else
            s1 = ""
        End If
        dg1_show()
    End Sub

    ''' <summary>
    ''' Filters on the name_k column returned by personel_motabar_moavage.
    ''' </summary>
    Private Sub t4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        If Trim(t4.Text) <> "" Then
            s2 = "  and  name_k " & " like N'%" & Replace(Trim(t4.Text), "'", "''") & "%' "
        Else
            s2 = ""
        End If
        dg1_show()
    End Sub

    ''' <summary>
    ''' The column is qualified with the table name because the right query joins two tables that
    ''' both have code_p.
    ''' </summary>
    Private Sub t7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        If Trim(t7.Text) <> "" Then
            s3 = "  and  p_M_Mohasebe_Moavage.code_p " & " like N'%" & Replace(Trim(t7.Text), "'", "''") & "%' "
        Else
            s3 = ""
        End If
        dg2_show()
    End Sub

    ''' <summary>
    ''' Matches on first name, a space and family name, the same text the right grid shows as the
    ''' name.
    ''' </summary>
    Private Sub t8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        If Trim(t8.Text) <> "" Then
            s4 = "  and  (p_etlate_persnel.name_p+ ' ' + p_etlate_persnel.family_p) " & " like N'%" & Replace(Trim(t8.Text), "'", "''") & "%' "
        Else
            s4 = ""
        End If
        dg2_show()
    End Sub

    ''' <summary>
    ''' A year change re-queries both grids.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        dg1_show()
    End Sub

    ''' <summary>
    ''' A month change re-queries both grids.
    ''' </summary>
    Private Sub c1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        dg1_show()
    End Sub

    ''' <summary>
    ''' Shows in the right list the arrears of the month chosen (year t1, month c1) for employment
    ''' type te1, item by item for each person: what the month pays under the new decree less what
    ''' it paid (p_M_Mohasebe_Moavage_ShowFu). Column 0 stays code_p, as the remove buttons read it.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Names are joined on six key columns of the personnel row. m.magdar <> 0 drops items with
        ' no arrears, and rows come out by person, then by item priority.
        Dim cmd As New SqlClient.SqlCommand("select m.code_p as N'کد پرسنل', p.name_p + N' ' + p.family_p as N'نام و نام خانوادگی', m.name_amalkar as N'عامل', m.magdar as N'معوقه' " & _
            " from p_M_Mohasebe_Moavage_ShowFu(@code_da, @code_dy, @code_estakhdam, 0, 0) as m left outer join p_etlate_persnel as p on p.code_p = m.code_p and p.code_a = m.code_a and p.code_sh = m.code_sh and p.code_b = m.code_b and p.code_da = m.code_da and p.code_dy = m.code_dy " & _
            " where m.sal_jari = @sal and m.mah_jari = @mah and m.magdar <> 0 and m.code_a = @code_a and m.code_sh = @code_sh and m.code_b = @code_b order by m.code_p, m.olaviat", ClsFunction.setcon())
        ' Binds each name-value pair as a parameter; code_da, code_dy, code_a, code_sh and code_b
        ' come from set_data, and the rest come from the form.
        For Each pair As Object() In {New Object() {"@code_da", set_data.code_da}, New Object() {"@code_dy", set_data.code_dy}, New Object() {"@code_estakhdam", Val(te1.Text)}, _
                                      New Object() {"@sal", Val(t1.Text)}, New Object() {"@mah", c1.SelectedIndex + 1}, New Object() {"@code_a", set_data.code_a}, New Object() {"@code_sh", set_data.code_sh}, New Object() {"@code_b", set_data.code_b}}
            cmd.Parameters.AddWithValue(CStr(pair(0)), pair(1))
        Next
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        da.Fill(dt)
        DataGridView2.DataSource = Nothing
        DataGridView2.Columns.Clear()
        ' Columns are generated from the query's aliases; the next dg2_show clears them and
        ' restores its own layout.
        DataGridView2.AutoGenerateColumns = True
        DataGridView2.DataSource = dt
        ' Counts item rows, so one person with several items counts several times.
        t5.Text = dt.Rows.Count
    End Sub

    ''' <summary>
    ''' Up returns to the employment code, and Enter or Down goes on to the month.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then
            te1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            c1.Focus()

        End If
    End Sub

    ''' <summary>
    ''' e.Handled keeps the combo from processing the key itself, so Right returns to the year and
    ''' Enter or Left jumps into the left grid. The Try covers an empty grid.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            Try
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)

            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' The count boxes t5 and t6 do not keep focus: entering either passes it to BindingNavigator1.
    ''' </summary>
    Private Sub t6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.Enter, t6.Enter
        ActiveControl = Me.BindingNavigator1
    End Sub
End Class
