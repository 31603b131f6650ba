' Handles keyboard, timer and grid events for a transfer document with a header (entagal_amval1)
' and line rows (entagal_amval2), all sharing the Form_voroda.con connection and the
' shartsalmalideh filter prefix. Typing a code in TextBox6 or TextBox8 looks up a name and shows
' it in TextBox7 or TextBox3. Enter in TextBox8 saves the header through sabt1. Enter in
' DataGridView1 saves the current row through sabt2, which also refreshes the totals. KeyDown then
' checks required cells and may append a row, and KeyUp, which runs after KeyDown, uses the fields
' i, j and k that KeyDown set to choose the next cell. Both saves run only while trimmed TextBox1
' equals TextBox22.
Partial Public Class Form_entegal_amval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the Enter KeyDown to 0 when the current cell is on the last grid row and 1 otherwise.
    ''' KeyUp reads it to choose the next cell, so KeyDown must have run first.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' F1 puts "2" in TextBox9 and then opens Form_entakhab_vahed modally. Up moves focus to
    ''' TextBox6 with the caret at the end. Enter or Down saves the header only when TextBox3 holds
    ''' a looked-up name.
    ''' </summary>
    Private Sub TextBox8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.F1 Then
            TextBox9.Text = "2"
            Form_entakhab_vahed.ShowDialog()
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox6
            TextBox6.SelectionStart = Len(TextBox6.Text)
        End If
        ' TextBox3 is filled by TextBox8_TextChanged, so if it is blank the typed code matched no
        ' hasab_moein row. The code is rejected and cleared, and the clear raises TextChanged
        ' again with code 0.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد واحد موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox8.Clear()
        ElseIf (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox3.Text) <> "" Then
            ' The header is written before focus moves to TextBox11, so the codes typed so far are
            ' saved even if the user leaves the form next.
            sabt1()
            TextBox11.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Polled on every tick. TextBox1 stays editable while TextBox10 is nonzero, TextBox1 is blank,
    ''' or the grid has no rows. For example, TextBox10 "0", TextBox1 "15" and a grid with 3 rows
    ''' lock it.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Resolves the code in TextBox6 to a name in TextBox7. Val turns the text into a number before
    ''' it is concatenated into the SQL: "12ab" becomes 12 and "" becomes 0.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlClient.SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        Dim vabastegi_dar_amval As DataTable

        ' With TextBox10 at zero, the code is searched in the union of three row sources, skipping
        ' sh_amval values found in forosh_amval. Because shartsalmalideh is placed directly before
        ' each condition, it must be empty or end in a form that accepts a following condition.
        If Val(TextBox10.Text) = 0 Then
            vabastegi_dar_amval = New DataTable
            vabastegi_dar_amval = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)
            ' If any sabt_asnad row has VabasteShAmval='1', the forosh_amval exclusions are
            ' correlated on the code columns of each source. Otherwise any sh_amval in
            ' forosh_amval that passes the shartsalmalideh filter is excluded.
            If vabastegi_dar_amval.Rows.Count > 0 Then
                adp.SelectCommand.CommandText = "   SELECT code_m_m as  code_h_m,name_m,code_k_m,code_m_m " + _
                                                      " FROM havale_a  where     " + shartsalmalideh + " Code_m_m= " + CStr(Val(TextBox6.Text)) + "  and  noe='b'" + _
                                                      " and sh_amval not in (select sh_amval from forosh_amval  where    " + shartsalmalideh + " havale_a.code_k_k=code_g_k and havale_a.code_m_k=code_m_k " + _
                                                      " )  and  code_m_m>'0'  union  " + _
                                                      "SELECT code_m_m as code_h_m,name_m,code_k_m,code_m_m " + _
                                                      " FROM mojode_aval_dore_amval_vahedha_show  where     " + shartsalmalideh + " Code_m_m= " + CStr(Val(TextBox6.Text)) + "  and  code_m_m>'0'" + _
                                                      " and  sh_amval not in (select sh_amval from forosh_amval where    " + shartsalmalideh + " mojode_aval_dore_amval_vahedha_show.code_k_g=code_g_k and mojode_aval_dore_amval_vahedha_show.code_k_k=code_m_k " + _
                                                      " )  union  " + _
                                                      "SELECT CodeMMagsad as code_h_m,name_h_Magdad,CodeKMagsad,CodeMMagsad " + _
                                                      " FROM entagal_amval_showa  where     " + shartsalmalideh + " CodeMMagsad= " + CStr(Val(TextBox6.Text)) + "  and  CodeMMagsad>'0'" + _
                                                      " and  IdAmval not in (select sh_amval from forosh_amval where    " + shartsalmalideh + " entagal_amval_showa.code_k_k=code_g_k and entagal_amval_showa.code_m_k=code_m_k " + _
                                                      " ) "
            Else
                adp.SelectCommand.CommandText = "   SELECT code_m_m as  code_h_m,name_m,code_k_m,code_m_m " + _
                                                      " FROM havale_a  where     " + shartsalmalideh + " Code_m_m= " + CStr(Val(TextBox6.Text)) + "  and  noe='b'" + _
                                                      " and sh_amval not in (select sh_amval from forosh_amval where    " + shartsalmalideh + " 1=1 )" + _
                                                      "  and  code_m_m>'0'  union  " + _
                                                      "SELECT code_m_m as code_h_m,name_m,code_k_m,code_m_m " + _
                                                      " FROM mojode_aval_dore_amval_vahedha_show  where    " + shartsalmalideh + "  Code_m_m= " + CStr(Val(TextBox6.Text)) + "  and  code_m_m>'0'" + _
                                                      " and  sh_amval not in (select sh_amval from forosh_amval where    " + shartsalmalideh + " 1=1 )" + _
                                                      "  union  SELECT CodeMMagsad as code_h_m,name_h_Magdad,CodeKMagsad,CodeMMagsad" + _
                                                      "  FROM entagal_amval_show  where    " + shartsalmalideh + "  CodeMMagsad= " + CStr(Val(TextBox6.Text)) + "  and  CodeMMagsad>'0' and  IdAmval not in (select sh_amval from forosh_amval where    " + shartsalmalideh + "  1 =1 ) "
            End If
        Else
            ' With TextBox10 nonzero, the same hasab_moein lookup as TextBox8_TextChanged is used
            ' (code1=102, filtered by year). If codesalmali is Nothing, "" is sent in its place.
            adp.SelectCommand.CommandText = " SELECT code2 as code_h_m ,name2 as name_m,code1 as code_k_m ,code2 as code_m_m  " + _
                                            " FROM hasab_moein   where   code1=102 and    salmali=@salmali and  Code2= " + CStr(Val(TextBox6.Text)) + " "
            adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        End If
        adp.SelectCommand.CommandType = CommandType.Text
        ' "hasab_kol" is only the DataSet key that is read back below.
        adp.Fill(ds, "hasab_kol")
        Try

            ' Only the first row is used. Item(1) is the name column, and in a UNION it takes the
            ' first SELECT's column name. Any exception while reading it, such as a null name,
            ' leaves TextBox7 blank.
            If ds.Tables("hasab_kol").Rows.Count > 0 Then
                TextBox7.Text = Trim(ds.Tables("hasab_kol").Rows(0).Item(1))
            Else
                TextBox7.Text = ""
            End If
        Catch ex As Exception
            TextBox7.Text = ""
        End Try
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Looks up the code typed in TextBox8 among hasab_moein entries with code1=102 for the current
    ''' year and puts the first name found in TextBox3. When nothing matches, TextBox3 is blanked,
    ''' which TextBox8_KeyDown treats as an invalid code.
    ''' </summary>
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlClient.SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        adp.SelectCommand.CommandText = " SELECT code2 as code_h_m ,name2 as name_m,code1 as code_k_m ,code2 as code_m_m  " + _
                                        " FROM hasab_moein   where   code1=102 and    salmali=@salmali and  Code2= " + CStr(Val(TextBox8.Text)) + " "
        adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "hasab_kol")
        If ds.Tables("hasab_kol").Rows.Count > 0 Then
            TextBox3.Text = Trim(ds.Tables("hasab_kol").Rows(0).Item(1))
        Else
            TextBox3.Text = ""
        End If
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Rewrites the header row whose Id is in TextBox1. It runs only when trimmed TextBox1 equals
    ''' trimmed TextBox22, so "15" and "15 " pass, and only when TextBox1 is not blank. Database
    ''' errors are shown to the user, not rethrown.
    ''' </summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Exit Sub
        End If
        If TextBox1.Text <> "" Then
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update entagal_amval1 set code_dy=@code_dy,Date=@Date,CodeKMabda=@CodeKMabda,CodeMMabda=@CodeMMabda" + _
                                                        ",CodeKMagsad=@CodeKMagsad,CodeMMagsad=@CodeMMagsad,sharh=@sharh where    " + shartsalmalideh + "  Id=@Id "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@Date", TextBox2.Text)
            ' The origin and destination groups are fixed at 102, which matches the code1=102
            ' filter in the name lookups.
            cmd.Parameters.AddWithValue("@CodeKMabda", 102)
            ' Mid(x, 1) returns the whole string, and Val reads its leading number: "205" gives
            ' 205 and "" gives 0.
            cmd.Parameters.AddWithValue("@CodeMMabda", Val(Mid(TextBox6.Text, 1)))
            cmd.Parameters.AddWithValue("@CodeKMagsad", 102)
            cmd.Parameters.AddWithValue("@CodeMMagsad", Val(Mid(TextBox8.Text, 1)))
            cmd.Parameters.AddWithValue("@sharh", Trim(TextBox11.Text))
            ' If(Classfrm.code_dy, "") keeps Nothing from being passed as a parameter value.
            cmd.Parameters.AddWithValue("@code_dy", If(Classfrm.code_dy, ""))
            cmd.Parameters.AddWithValue("@Id", TextBox1.Text)
            Try

                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes the current grid row into entagal_amval2, keyed by Id and by the row number r from
    ''' cell 0. Cell 1 gives IdAmval, cell 4 gives the receiver under fixed group 101, and cells 9
    ''' and 10 give code_g_k and code_m_k. It has the same TextBox1/TextBox22 guard as sabt1. Errors
    ''' are not caught here, so they reach the caller's handler.
    ''' </summary>
    Public Sub sabt2()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Exit Sub
        End If
        If DataGridView1.DisplayedColumnCount(True) > 0 Then

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update entagal_amval2 set code_dy=@code_dy,IdAmval=@IdAmval" + _
                                                        ",CodeKTahvilgirande=@CodeKTahvilgirande,CodeMTahvilgirande=@CodeMTahvilgirande,code_g_k=@code_g_k,code_m_k=@code_m_k  where    " + shartsalmalideh + "  Id=@Id  and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "'"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@IdAmval", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
            cmd.Parameters.AddWithValue("@CodeKTahvilgirande", 101)
            cmd.Parameters.AddWithValue("@CodeMTahvilgirande", Val(Mid(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString), 1)))
            cmd.Parameters.AddWithValue("@code_g_k", Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
            cmd.Parameters.AddWithValue("@code_m_k", Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
            cmd.Parameters.AddWithValue("@code_dy", If(Classfrm.code_dy, ""))
            cmd.Parameters.AddWithValue("@Id", TextBox1.Text)


            cmd.ExecuteNonQuery()
        End If

        ' Totals are recomputed whenever the guard passes, even if no row was written. SUM over
        ' zero rows still returns one row of NULLs, so both boxes become "" rather than keeping
        ' old values.
        Dim adp1 As New SqlClient.SqlDataAdapter
        Dim ds1 As New DataSet
        adp1.SelectCommand = New SqlClient.SqlCommand
        adp1.SelectCommand.Connection = Form_voroda.con
        adp1.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  entagal_amval_show where    " + shartsalmalideh + "  Id=@Id "
        adp1.SelectCommand.Parameters.AddWithValue("@Id", TextBox1.Text)
        adp1.SelectCommand.CommandType = CommandType.Text
        adp1.Fill(ds1, "factor_kh921")
        If ds1.Tables("factor_kh921").Rows.Count > 0 Then
            TextBox5.Text = Trim(ds1.Tables("factor_kh921").Rows(0).Item(0).ToString)
            TextBox4.Text = Trim(ds1.Tables("factor_kh921").Rows(0).Item(1).ToString)
        End If
        ds1 = Nothing
    End Sub
    Private Sub DataGridView1_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseMove

    End Sub
    ''' <summary>
    ''' Handles three things in order: F1 pickers for column 1 or column 4, then, on Enter, saving
    ''' the row, checking required cells and appending a new row at the end.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' AndAlso stops the check before CurrentRow is read on an empty grid.
            If DataGridView1.Rows.Count > 0 AndAlso DataGridView1.ReadOnly = False AndAlso Not (DataGridView1.CurrentRow.ReadOnly) Then

                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    Form_entakhab_amval_entagal.ShowDialog()

                End If
            End If
            ' Any exception from the column-4 F1 check is discarded here, so the Enter handling
            ' below still runs.
            Try
                If DataGridView1.Rows.Count > 0 And e.KeyCode = Keys.F1 And DataGridView1.ReadOnly = False And Not (DataGridView1.CurrentRow.ReadOnly) And DataGridView1.CurrentCell.ColumnIndex = 4 Then
                    ' noe is 1 only while the modal dialog is open, because ShowDialog blocks
                    ' until it closes, and is then set back to 0.
                    Form_entakhab_hasab_a.noe = 1
                    Form_entakhab_hasab_a.ShowDialog()
                    Form_entakhab_hasab_a.noe = 0
                    ' The cell's leading number under group 101 is checked with testgirande. On
                    ' False, the cell position is stored in j and k so that KeyUp returns to it.
                    ' For example, "301 x" is checked as 301.
                    If (testgirande(101, CInt(Val(Mid(Trim(DataGridView1.CurrentCell.Value.ToString), 1))))) = False Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "واحد مبدا و مقصد و تحویل گیرنده اموال نمی تواند یکی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If

                End If

            Catch ex As Exception


            End Try


            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    ' The highlight is turned white while the key is processed, and KeyUp sets it
                    ' back to LightSkyBlue.
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

                    ' On row 3 of 5 at column 1, i becomes 1. KeyUp then picks the cell one row up
                    ' and one column right, which is row 2, column 2.
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If
                    ' The row is saved before the checks below, so it is stored even when a
                    ' required value is then reported missing.
                    Call sabt2()
                    ' An empty or zero asset number in column 1 stores the position and stops
                    ' here, so no row is appended.
                    If DataGridView1.CurrentCell.ColumnIndex = 1 And Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "لطفا شماره اموال را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Exit Sub
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "لطفا کد تحویل گیرنده را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Exit Sub
                    End If
                    ' A new row is added only from column 4 of the last row of an editable grid
                    ' whose cell 2 is filled. After insert1 and db_show, focus goes to the first
                    ' cell of the last row.
                    If DataGridView1.ReadOnly = False And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 _
                    And DataGridView1.CurrentCell.ColumnIndex = 4 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" Then
                        insert1()
                        db_show()

                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
                    End If
                End If
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub
    ''' <summary>
    ''' Restores the highlight and moves to the next cell after Enter, then runs the action bound to
    ''' F4, F5, F8, F2 or F6. Focus always returns to the form.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                    ' On the first row, or when KeyDown found the last row, it steps right on the
                    ' same row. The bound of 5 keeps it within columns 0 to 4.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 5 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 5 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 5 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                    End If
                    ' Columns 3 and 2 both jump to column 4, so Enter never leaves either of them
                    ' current.
                    If DataGridView1.CurrentCell.ColumnIndex = 3 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)
                    End If
                    ' A position stored by a failed check overrides the moves above. Resetting j
                    ' to -1 lets the next Enter navigate normally.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If

                End If
            End If
        Catch ex As Exception

        End Try
        ' The function keys are handled outside the Try, whatever the state of the grid.
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Clicking any cell restores the highlight, and clicking column 0 also selects the whole row.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            If (DataGridView1.DisplayedRowCount(True) > 0) Then
                If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                    DataGridView1.CurrentRow.Selected = True
                End If
            End If

        Catch ex As Exception

        End Try


    End Sub

End Class
