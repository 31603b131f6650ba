' Lets the user pick one row of hasab_kol from a filtered grid and hands that row's code, name and
' five-level code (code_g, code_k, code_m, code_t, code_t2) to whichever form opened it. The
' public active_form is never assigned in this class. Both db_goroh_show and entakab read it,
' together with the visibility of several other forms, to choose the query and the receiving form.
' Typing in TextBox1 or TextBox2 rebuilds the s1 or s2 filter and reloads the grid, and
' ComboBoxEx1 decides which columns those filters search. Enter, F12, double-click and
' ToolStripButton1 all end in entakab, which fills the caller, sometimes writes the codes to the
' database, and closes the window when it succeeds.
Imports Janus.Windows.GridEX
Imports Janus.Windows.Ribbon
Public Class Form_entakhab_hasab_asli
    ''' <summary>
    ''' Holds the result of the latest db_goroh_show query. It is replaced on every load and bound
    ''' to DataGridView1, so the grid always shows whatever the last query returned.
    ''' </summary>
    Dim dtab As New DataTable
    ''' <summary>
    ''' s1 and s2 hold the code and name filter fragments built by the TextChanged handlers. Each is
    ''' either empty or starts with " and ", so it can be appended after the fixed conditions. An
    ''' active_form value that matches no branch loads the base query, and entakab then copies
    ''' nothing to any form named by active_form but still closes the window.
    ''' </summary>
    Public s1, s2, s3, active_form As String
    Public noe As Integer
    Public name_form As String

    ''' <summary>
    ''' Lets only digits and backspace through. Any other key, for example "a", has its KeyChar
    ''' replaced by Chr(0), which suppresses the character, while "7" passes unchanged.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> vbBack Then e.KeyChar = Chr(0)

    End Sub

    ''' <summary>
    ''' Suppresses every typed character, so the combo text only changes by choosing one of its
    ''' items or by the code below.
    ''' </summary>
    Private Sub ComboBoxEx1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEx1.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Closes without calling entakab, so the caller receives nothing and no table is updated.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs up to four queries in a fixed order, and each later one whose condition holds
    ''' overwrites dtab, so the last applicable query wins. Every query filters on the shared
    ''' code_a, code_sh, code_b, code_da, code_dy and id_salmali values plus s1 and s2. The result
    ''' is then bound to the grid by column index.
    ''' </summary>
    Private Sub db_goroh_show()
        ' ShartCodeHesab is placed directly after "where", so it must be either empty or end with
        ' "and". The text appended here keeps that form by ending in "and ".
        If set_narmafzar.NoeMali = 1 Then
            ShartCodeHesab &= "  code_g<>6  and "
        End If
        ' This is the default query. It has no restriction by form, and its rows are ordered by
        ' the first four code levels only.
        dtab = objDbfunctions.FunQry_mali("select * from  hasab_kol where " & ShartCodeHesab & _
                                      "    code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  salmali  =" & Trim(id_salmali) & "  " + s1 + s2 + s3 + " order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
        ' When any of these four forms is visible, the same filter is rerun with code_t2 added to
        ' the ordering, replacing the default result.
        If M_Frm_As_Pardakht_Hogog1A.Visible Or M_Frm_As_Pardakht_Vam.Visible Or M_Frm_As_Kasregeste_Vam.Visible Or M_Frm_As_Pardakht_alalhasab.Visible Then
            dtab = objDbfunctions.FunQry_mali("select * from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali) & "  " + s1 + s2 + s3 + "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)
        End If
        ' And binds tighter than Or, so the test reads A_Frm_Bank.Visible Or (Hogog1A index 0 And
        ' Hogog1A visible And sazeman visible) Or (alalhasab index 0 And alalhasab visible And
        ' sazeman visible). Neither operator short-circuits, so every property named here is read
        ' on each call. For example, with A_Frm_Bank hidden but Hogog1A visible at c2 index 0 and
        ' B_Frm_sazeman visible, the middle group is True and this query replaces the earlier
        ' ones.
        If A_Frm_Bank.Visible Or M_Frm_As_Pardakht_Hogog1A.c2.SelectedIndex = 0 And M_Frm_As_Pardakht_Hogog1A.Visible And B_Frm_sazeman.Visible Or M_Frm_As_Pardakht_alalhasab.c2.SelectedIndex = 0 And M_Frm_As_Pardakht_alalhasab.Visible And B_Frm_sazeman.Visible Then
            ' The subquery keeps only code_h values that also occur in a row with code_g='1'
            ' satisfying shart_bank. shart_bank is inserted as raw text, so it has to be empty or
            ' begin with "and".
            dtab = objDbfunctions.FunQry_mali("select * from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali) & "  " + s1 + s2 + s3 + "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_h  in (" & _
                                        "select code_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali) & "  and code_g='1' " + shart_bank + "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ) order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)
        End If
        ' Here too And binds tighter than Or, so the c3 test applies only to
        ' "Form_P_Pardakhte_Maliat3". "Form_As_Pardakht_Hogog2" qualifies whatever c3 shows, while
        ' "Form_P_Pardakhte_Maliat3" qualifies only when c3 is at index 0 or 4. This block runs
        ' last, so when it matches it overrides every earlier query.
        If active_form = "Form_As_Pardakht_Hogog2m" Or active_form = "Form_As_Pardakht_Hogog2" Or active_form = "Form_As_Pardakht_alalhasab2" Or _
            active_form = "Form_P_Pardakhte_Maliat3" And (Form_P_Pardakhte_Maliat.c3.SelectedIndex = 0 Or Form_P_Pardakhte_Maliat.c3.SelectedIndex = 4) Then
            ' When NoeMali is anything but 3, the rows must also appear in p_sazeman_show. With
            ' NoeMali = 3, that extra match is dropped.
            If set_narmafzar.NoeMali <> 3 Then
                ' Each part is cast to char(10), which pads it with spaces to ten characters, and
                ' the parts are joined with "/". For example, code_g 1 becomes "1" plus nine
                ' spaces. Both sides of the IN are built the same way, so the test matches all
                ' five code levels at once.
                dtab = objDbfunctions.FunQry_mali("select * from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali) & "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " + s1 + s2 + s3 + " and code_h  in (" & _
                                         "select code_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali) & "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_g='1'  " + shart_bank + " ) and (cast(code_g as char(10))+ '/'+ cast(code_k as char(10))+ '/'+ cast(code_m as char(10))+ '/'+ cast(code_t as char(10))+ '/'+ cast(code_t2 as char(10))) in (" & _
                                         "select (cast(code_g as char(10))+ '/'+ cast(code_k as char(10))+ '/'+ cast(code_m as char(10))+ '/'+ cast(code_t as char(10))+ '/'+ cast(code_t2 as char(10))) from p_sazeman_show   where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )  order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)
            Else
                ' This is the same query as above without the p_sazeman_show condition. It keeps
                ' the code_g='1' and shart_bank subquery.
                dtab = objDbfunctions.FunQry_mali("select * from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali) & "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " + s1 + s2 + s3 + " and code_h  in (" & _
                                         "select code_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali) & "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_g='1'  " + shart_bank + " )  order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)

            End If

        End If

        ' The old source is detached before rebinding. AutoGenerateColumns is turned off before
        ' the new table is attached, so only the designer's columns appear and none are added for
        ' the other fields of hasab_kol.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        ' These index-to-field mappings are relied on by entakab. Cells 0 and 1 carry the code and
        ' name, and cells 6 to 10 carry code_g through code_t2. Moving a column therefore changes
        ' what every caller receives.
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_h"

        DataGridView1.Columns(2).DataPropertyName = "code_hm"
        DataGridView1.Columns(3).DataPropertyName = "name_m"

        DataGridView1.Columns(4).DataPropertyName = "code_hk"
        DataGridView1.Columns(5).DataPropertyName = "name_k"

        DataGridView1.Columns(6).DataPropertyName = "code_g"
        DataGridView1.Columns(7).DataPropertyName = "code_k"
        DataGridView1.Columns(8).DataPropertyName = "code_m"
        DataGridView1.Columns(9).DataPropertyName = "code_t"
        DataGridView1.Columns(10).DataPropertyName = "code_t2"
        ' Clearing the current cell leaves no row picked after a reload. The swallowed exception
        ' covers the cases where the grid refuses the change.
        Try
            DataGridView1.CurrentCell = Nothing

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Esc closes without picking. F2 and F12 are described on their own lines.
    ''' </summary>
    Private Sub Form_entakhab_hasab1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' Form_tarif_hasab is shown modally, and the grid is reloaded only after it closes, so
            ' any row it added appears at once under the current filters.
            Form_tarif_hasab.ShowDialog()
            db_goroh_show()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' entakab already closes the window on success. The Close call that follows also closes it
        ' after entakab has shown an error, so F12 never leaves this window open.
        If e.KeyCode = Keys.F12 Then
            Call entakab()
            Me.Close()

        End If
    End Sub

    Private Sub Form_entakhab_hasab_asli_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

    End Sub

    ''' <summary>
    ''' s1 and s2 are reset before the first load, so filters from a previous showing of this window
    ''' do not carry over into the initial query.
    ''' </summary>
    Private Sub Form_entakhab_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        s1 = ""
        s2 = ""
        Call db_goroh_show()
        ' Clearing a box that still holds text raises its TextChanged, which empties that filter
        ' and queries again. An already empty box raises nothing.
        TextBox1.Clear()
        TextBox2.Clear()
        ' Setting the combo back to the first item raises ComboBoxEx1_TextChanged only if the text
        ' actually differs, and that handler clears both boxes again.
        ComboBoxEx1.Text = Trim(ComboItem1.Text)
        ' When rows exist, focus moves to the grid with the first row current, so Enter or F12
        ' picks it straight away.
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
        End If

        ' Alternate rows get a WhiteSmoke background. The style is rebuilt every time the window
        ' is shown.
        Dim defaultStyle As DataGridViewCellStyle = New DataGridViewCellStyle
        defaultStyle.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = defaultStyle

    End Sub
    ''' <summary>
    ''' An emptied combo snaps back to the first item. Both boxes are cleared so the old filter
    ''' texts are not reread against the newly chosen columns.
    ''' </summary>
    Private Sub ComboBoxEx1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEx1.TextChanged
        If Trim(ComboBoxEx1.Text) = "" Then ComboBoxEx1.Text = Trim(ComboItem1.Text)
        TextBox1.Clear()
        TextBox2.Clear()
    End Sub


    ''' <summary>
    ''' Entering any cell highlights its whole row. The exception raised when there is no current
    ''' row is swallowed.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            DataGridView1.CurrentRow.Selected = True

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Left moves focus from TextBox1 to TextBox2. Enter moves focus to the grid and highlights its
    ''' current row, but only when the grid has rows.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True


            End If

        End If
    End Sub
    ''' <summary>
    ''' This mirrors TextBox1_KeyDown: Right goes back to TextBox1, and Enter jumps to the grid when
    ''' it has rows.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBox1
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True

            End If

        End If

    End Sub


    ''' <summary>
    ''' Despite its name, this handles KeyDown. Right drops the row highlight and returns focus to
    ''' TextBox2, and Enter picks the current row.
    ''' </summary>
    Private Sub DataGridView1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

            Me.ActiveControl = TextBox2
        End If
        ' RowCount is checked here as well as inside entakab. An empty grid therefore never
        ' reaches the pick.
        If e.KeyCode = Keys.Enter And DataGridView1.RowCount > 0 Then
            Call entakab()

        End If

        If e.KeyCode = Keys.Right Then
            Try

                DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = TextBox2

            Catch ex As Exception

            End Try
        End If


    End Sub
    ''' <summary>
    ''' Sends the current grid row to the caller named by active_form and, for payroll callers, also
    ''' stores the account codes in the matching *_estekhdam_hesab table. Hidden-cell values go
    ''' through Val, so a DBNull code becomes 0 and is written as '0'. Every branch tests the same
    ''' active_form except the M_Frm_As_Kasregeste_Vam one. Any exception is shown and leaves the
    ''' window open, and anything already written stays written.
    ''' </summary>
    Private Sub entakab()
        ' The empty-grid exit happens inside the Try. It skips the final Close, so the window
        ' stays open with nothing sent to the caller.
        Try
            If DataGridView1.Rows.Count < 1 Then Exit Sub
            ' This branch serves Frm_KososoiyatAvamel. Its Combobox_fensaro1 index chooses the
            ' table: 1 for p_mazaya, 2 for p_kosorat, 3 for p_taahodat. The row is matched by the
            ' name in cell 0 of the caller's current row and by code_estekhdam taken from te1.
            If active_form = "Frm_KososoiyatAvamel" Then
                If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 1 Then
                    ' Each code goes through Val and is then concatenated back into a quoted
                    ' string. For example, Val("1101") gives 1101, which is written as '1101'.
                    objDbfunctions.FunQry("update p_mazaya_estekhdam_hesab set  code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "',code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "', code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "', code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' where name_mazaya=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                End If

                If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 2 Then
                    objDbfunctions.FunQry("update p_kosorat_estekhdam_hesab set  code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' ,code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "', code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "', code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' where " & ClsFunction.toPersianSQL("  name_kosorat=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' ") & "  and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)

                End If
                If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 3 Then
                    objDbfunctions.FunQry("update p_taahodat_estekhdam_hesab set  code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "',code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "', code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "', code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' where name_taahodat=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'  and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                End If

                ' The caller's row cells 17, 18 and 20 to 24 are filled whatever the combo index
                ' is, including index 0, where no table is updated.
                Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(20).Value = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(21).Value = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(22).Value = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(23).Value = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(24).Value = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(17).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(18).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If

            ' Form_P_Pardakhte_Maliat keeps three separate sets of five codes. The suffix 1, 2 or
            ' 3 on active_form decides which set, and which pair of its text boxes, receives this
            ' row.
            If active_form = "Form_P_Pardakhte_Maliat1" Then
                Form_P_Pardakhte_Maliat.gMaliyatPay = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Form_P_Pardakhte_Maliat.kMaliyatPay = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                Form_P_Pardakhte_Maliat.mMaliyatPay = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Form_P_Pardakhte_Maliat.tMaliyatPay = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_P_Pardakhte_Maliat.t2MaliyatPay = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                Form_P_Pardakhte_Maliat.t4.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_P_Pardakhte_Maliat.t5.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If

            If active_form = "Form_P_Pardakhte_Maliat2" Then
                Form_P_Pardakhte_Maliat.t6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_P_Pardakhte_Maliat.t7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Form_P_Pardakhte_Maliat.gBedjareme = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Form_P_Pardakhte_Maliat.kBedjareme = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                Form_P_Pardakhte_Maliat.mBedjareme = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Form_P_Pardakhte_Maliat.tBedjareme = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_P_Pardakhte_Maliat.t2Bedjareme = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            End If


            If active_form = "Form_P_Pardakhte_Maliat3" Then
                Form_P_Pardakhte_Maliat.gMahalPay = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Form_P_Pardakhte_Maliat.kMahalPay = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                Form_P_Pardakhte_Maliat.mMahalPay = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Form_P_Pardakhte_Maliat.tMahalPay = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_P_Pardakhte_Maliat.t2MahalPay = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                ' The box is cleared first so that the assignment that follows changes the text,
                ' and any TextChanged handler on it runs even when the same row is picked again.
                Form_P_Pardakhte_Maliat.t8.Text = ""
                Form_P_Pardakhte_Maliat.t8.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_P_Pardakhte_Maliat.t9.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If

            ' A_Frm_Bank gets the code and name in its text boxes and the five code levels in its
            ' public fields. Nothing is written to the database.
            If active_form = "A_Frm_Bank" Then
                A_Frm_Bank.TextboxX_chekadAll6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                A_Frm_Bank.TextBoxX1.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                A_Frm_Bank.code_g = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                A_Frm_Bank.code_k = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                A_Frm_Bank.code_m = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                A_Frm_Bank.code_t = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                A_Frm_Bank.code_t2 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            End If

            ' B_Frm_sazeman is filled the same way as A_Frm_Bank, with no database write.
            If active_form = "B_Frm_sazeman" Then
                B_Frm_sazeman.TextboxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                B_Frm_sazeman.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                B_Frm_sazeman.code_g = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                B_Frm_sazeman.code_k = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                B_Frm_sazeman.code_m = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                B_Frm_sazeman.code_t = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                B_Frm_sazeman.code_t2 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            End If

            ' The update's where clause uses the codes D_Frm_Av_Eydi currently holds, so it must
            ' run before those fields are overwritten below. Reversing the order would match on
            ' the new codes. Only four levels are written because code_t2 is not part of this
            ' table's update.
            If active_form = "D_Frm_Eydi" Then

                objDbfunctions.FunQry("update p_Eydi_estekhdam_hesab set  code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "', code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "', code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' where name_Eydi=N'" & Replace(Trim(D_Frm_Av_Eydi.TextBox2.Tag), "'", "''") & "' and  code_t='" & D_Frm_Av_Eydi.code_t & "' and code_m='" & D_Frm_Av_Eydi.code_m & "' and code_k='" & D_Frm_Av_Eydi.code_k & "' and code_g='" & D_Frm_Av_Eydi.code_g & "' ", ClsFunction.DataType.DataTable)
                D_Frm_Av_Eydi.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Eydi.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                D_Frm_Av_Eydi.code_g = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                D_Frm_Av_Eydi.code_k = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                D_Frm_Av_Eydi.code_m = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                D_Frm_Av_Eydi.code_t = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)

            End If

            ' The name condition is wrapped by ClsFunction.toPersianSQL, as in the
            ' Frm_KososoiyatAvamel index 2 branch. All five levels are both matched and written
            ' here.
            If active_form = "D_Frm_Av_moarefi_kosorat" Then
                objDbfunctions.FunQry("update p_kosorat_estekhdam_hesab set  code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' ,code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "', code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "', code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' where " & ClsFunction.toPersianSQL("  name_kosorat=N'" & Replace(Trim(D_Frm_Av_marefi_Kosorat1.TextBox2.Text), "'", "''") & "' ") & " and  code_t2='" & D_Frm_Av_marefi_Kosorat1.code_t2 & "' and  code_t='" & D_Frm_Av_marefi_Kosorat1.code_t & "' and code_m='" & D_Frm_Av_marefi_Kosorat1.code_m & "' and code_k='" & D_Frm_Av_marefi_Kosorat1.code_k & "' and code_g='" & D_Frm_Av_marefi_Kosorat1.code_g & "' ", ClsFunction.DataType.DataTable)

                D_Frm_Av_marefi_Kosorat1.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_marefi_Kosorat1.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                D_Frm_Av_marefi_Kosorat1.code_g = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                D_Frm_Av_marefi_Kosorat1.code_k = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                D_Frm_Av_marefi_Kosorat1.code_m = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                D_Frm_Av_marefi_Kosorat1.code_t = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                D_Frm_Av_marefi_Kosorat1.code_t2 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            End If

            ' The row is matched by the name stored in TextBox2.Tag and by all five of the
            ' caller's current codes, which are replaced only after the update.
            If active_form = "D_Frm_Av_Marefi_Mazaya" Then
                objDbfunctions.FunQry("update p_mazaya_estekhdam_hesab set  code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "',code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "', code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "', code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' where name_mazaya=N'" & Replace(Trim(D_Frm_Av_Marefi_Mazaya1.TextBox2.Tag), "'", "''") & "' and code_t2='" & D_Frm_Av_Marefi_Mazaya1.code_t2 & "' and code_t='" & D_Frm_Av_Marefi_Mazaya1.code_t & "' and code_m='" & D_Frm_Av_Marefi_Mazaya1.code_m & "' and code_k='" & D_Frm_Av_Marefi_Mazaya1.code_k & "' and code_g='" & D_Frm_Av_Marefi_Mazaya1.code_g & "' ", ClsFunction.DataType.DataTable)
                D_Frm_Av_Marefi_Mazaya1.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Marefi_Mazaya1.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                D_Frm_Av_Marefi_Mazaya1.code_g = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                D_Frm_Av_Marefi_Mazaya1.code_k = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                D_Frm_Av_Marefi_Mazaya1.code_m = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                D_Frm_Av_Marefi_Mazaya1.code_t = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                D_Frm_Av_Marefi_Mazaya1.code_t2 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            End If

            If active_form = "D_Frm_Av_marefi_Taahodat_karfarma" Then

                ' Besides rows carrying the caller's current five codes, any row named the same
                ' whose code_g is '0' is also updated.
                objDbfunctions.FunQry("update p_taahodat_estekhdam_hesab set  code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "',code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "', code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "', code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' where name_taahodat=N'" & Replace(Trim(D_Frm_Av_marefi_Taahodat_karfarma11.TextBox2.Tag), "'", "''") & "' and  ((code_t2='" & D_Frm_Av_marefi_Taahodat_karfarma11.code_t2 & "' and code_t='" & D_Frm_Av_marefi_Taahodat_karfarma11.code_t & "' and code_m='" & D_Frm_Av_marefi_Taahodat_karfarma11.code_m & "' and code_k='" & D_Frm_Av_marefi_Taahodat_karfarma11.code_k & "' and code_g='" & D_Frm_Av_marefi_Taahodat_karfarma11.code_g & "') or code_g='0')  ", ClsFunction.DataType.DataTable)

                D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                D_Frm_Av_marefi_Taahodat_karfarma11.code_g = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                D_Frm_Av_marefi_Taahodat_karfarma11.code_k = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                D_Frm_Av_marefi_Taahodat_karfarma11.code_m = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                D_Frm_Av_marefi_Taahodat_karfarma11.code_t = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                D_Frm_Av_marefi_Taahodat_karfarma11.code_t2 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            End If
            ' p_vam_estekhdam_hesab is matched and written on four levels only. The caller's
            ' code_t2 is left untouched.
            If active_form = "D_Frm_Av_marefi_vam" Then
                objDbfunctions.FunQry("update p_vam_estekhdam_hesab set  code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "', code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "', code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' where name_vam=N'" & Replace(Trim(D_Frm_Av_Marefi_Vam.TextBox2.Tag), "'", "''") & "' and  code_t='" & D_Frm_Av_Marefi_Vam.code_t & "' and code_m='" & D_Frm_Av_Marefi_Vam.code_m & "' and code_k='" & D_Frm_Av_Marefi_Vam.code_k & "' and code_g='" & D_Frm_Av_Marefi_Vam.code_g & "' ", ClsFunction.DataType.DataTable)

                D_Frm_Av_Marefi_Vam.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Marefi_Vam.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                D_Frm_Av_Marefi_Vam.code_g = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                D_Frm_Av_Marefi_Vam.code_k = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                D_Frm_Av_Marefi_Vam.code_m = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                D_Frm_Av_Marefi_Vam.code_t = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            End If

            ' p_Sanavat_estekhdam_hesab follows the same four-level pattern as the vam and Eydi
            ' branches.
            If active_form = "D_Frm_Av_Sanavat" Then
                objDbfunctions.FunQry("update p_Sanavat_estekhdam_hesab set  code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "', code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "', code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' where name_sanavat=N'" & Replace(Trim(D_Frm_Av_Sanavat.TextBox2.Tag), "'", "''") & "' and  code_t='" & D_Frm_Av_Sanavat.code_t & "' and code_m='" & D_Frm_Av_Sanavat.code_m & "' and code_k='" & D_Frm_Av_Sanavat.code_k & "' and code_g='" & D_Frm_Av_Sanavat.code_g & "' ", ClsFunction.DataType.DataTable)
                D_Frm_Av_Sanavat.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Sanavat.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                D_Frm_Av_Sanavat.code_g = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                D_Frm_Av_Sanavat.code_k = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                D_Frm_Av_Sanavat.code_m = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                D_Frm_Av_Sanavat.code_t = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            End If

            ' The caller's DataGridView3 row gets the code and name in cells 2 and 3 before the
            ' update runs. If the update throws, the grid keeps the new values. code_estekhdam is
            ' passed through Val, so "0012" is sent as '12'.
            If active_form = "Mazaya_Estekhdam" Then
                D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                objDbfunctions.FunQry("UPDATE p_mazaya_estekhdam_hesab set code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "',code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "',code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' where name_mazaya=N'" & Replace(Trim(D_Frm_Av_Marefi_Mazaya1.TextBoxX6.Text), "'", "''") & "' and code_estekhdam='" & Val(D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            End If

            ' This uses the same pattern for p_kosorat_estekhdam_hesab, with the name taken from
            ' TextBoxX5 instead of TextBoxX6.
            If active_form = "kosorat_Estekhdam" Then
                D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                objDbfunctions.FunQry("UPDATE p_kosorat_estekhdam_hesab set code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "',code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "',code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' where name_kosorat=N'" & Replace(Trim(D_Frm_Av_marefi_Kosorat1.TextBoxX5.Text), "'", "''") & "' and code_estekhdam='" & Val(D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            End If

            ' This uses the same pattern for p_taahodat_estekhdam_hesab, again taking the name
            ' from TextBoxX5.
            If active_form = "taahodat_Estekhdam" Then
                D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                objDbfunctions.FunQry("UPDATE p_taahodat_estekhdam_hesab set code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "',code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "',code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "',code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' where name_taahodat=N'" & Replace(Trim(D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX5.Text), "'", "''") & "' and code_estekhdam='" & Val(D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            End If
            ' This is the vam variant, which writes four code levels and leaves code_t2 out of the
            ' update.
            If active_form = "vam_Estekhdam" Then
                D_Frm_Av_Marefi_Vam.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Marefi_Vam.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                objDbfunctions.FunQry("UPDATE p_vam_estekhdam_hesab set code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "',code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "',code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' where name_vam=N'" & Replace(Trim(D_Frm_Av_Marefi_Vam.TextBoxX5.Text), "'", "''") & "' and code_estekhdam='" & Val(D_Frm_Av_Marefi_Vam.DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            End If

            ' The Eydi variant writes four levels, and its name comes from TextBoxX6 of
            ' D_Frm_Av_Eydi.
            If active_form = "Eydi_Estekhdam" Then
                D_Frm_Av_Eydi.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Eydi.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                objDbfunctions.FunQry("UPDATE p_eydi_estekhdam_hesab set code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "',code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "',code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' where name_eydi=N'" & Replace(Trim(D_Frm_Av_Eydi.TextBoxX6.Text), "'", "''") & "' and code_estekhdam='" & Val(D_Frm_Av_Eydi.DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            End If

            ' The Sanavat variant writes four levels, and its name comes from TextBoxX6 of
            ' D_Frm_Av_Sanavat.
            If active_form = "Sanavat_Estekhdam" Then
                D_Frm_Av_Sanavat.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Sanavat.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                objDbfunctions.FunQry("UPDATE p_sanavat_estekhdam_hesab set code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "',code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "',code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "',code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' where name_sanavat=N'" & Replace(Trim(D_Frm_Av_Sanavat.TextBoxX6.Text), "'", "''") & "' and code_estekhdam='" & Val(D_Frm_Av_Sanavat.DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            End If

            ' C_Frm_Ep_hesab receives only the code and name, in t1 and t2 or in t5 and t6
            ' depending on active_form. No code levels are sent and no table is updated.
            If active_form = "C_Frm_Ep_hesab_hp" Then
                C_Frm_Ep_hesab.t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                C_Frm_Ep_hesab.t2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If

            If active_form = "C_Frm_Ep_hesab_alalhasabh" Then
                C_Frm_Ep_hesab.t5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                C_Frm_Ep_hesab.t6.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If

            ' Two active_form values share each of these targets. The box is cleared before being
            ' set so its TextChanged fires even for an unchanged code.
            If active_form = "Form_As_Pardakht_Hogog1" Or active_form = "Form_As_Pardakht_Hogog2" Then
                M_Frm_As_Pardakht_Hogog1A.t9.Text = ""
                M_Frm_As_Pardakht_Hogog1A.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If

            If active_form = "Form_As_Pardakht_Hogog1m" Or active_form = "Form_As_Pardakht_Hogog2m" Then
                M_Frm_As_Pardakht_Hogog1.t9.Text = ""
                M_Frm_As_Pardakht_Hogog1.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If

            If active_form = "Form_As_Pardakht_Vam" Then
                M_Frm_As_Pardakht_Vam.t9.Text = ""
                M_Frm_As_Pardakht_Vam.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If

            ' This branch depends on visibility, not on active_form. It therefore runs in addition
            ' to whichever branch above matched, and fills t9 whenever M_Frm_As_Kasregeste_Vam is
            ' shown.
            If M_Frm_As_Kasregeste_Vam.Visible = True Then
                M_Frm_As_Kasregeste_Vam.t9.Text = ""
                M_Frm_As_Kasregeste_Vam.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If

            If active_form = "Form_As_Pardakht_alalhasab1" Or active_form = "Form_As_Pardakht_alalhasab2" Then
                M_Frm_As_Pardakht_alalhasab.t9.Text = ""
                M_Frm_As_Pardakht_alalhasab.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
        Catch ex As Exception
            ' On any error it is shown, the window stays open and the caller keeps whatever was
            ' already set.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' The window is reached here, and closed, only after every matching branch has finished
        ' without an exception.
        Me.Close()

    End Sub

    ''' <summary>
    ''' A double-click anywhere, including a header cell, picks the grid's current row, which is not
    ''' necessarily the row that was clicked.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Call entakab()
    End Sub

    ''' <summary>
    ''' This builds s1 from TextBox1 and reloads. Typing "10" with the first combo item chosen gives
    ''' " and code_h like '%10%' ", and with the second item the same text is matched against
    ''' code_hk. Single quotes are doubled so that they remain part of the pattern.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "" Then
            s1 = ""
        Else
            ' If the combo text matches neither item, s1 keeps its previous value, although the
            ' query still reruns.
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then s1 = " and code_h like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then s1 = " and code_hk like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
        End If
        Call db_goroh_show()
    End Sub

    ''' <summary>
    ''' This builds s2 from TextBox2 as an N'' pattern on name_h or name_k, depending on the combo
    ''' item. It is wrapped by ClsFunction.toPersianSQL before being appended, then the grid
    ''' reloads.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "" Then
            s2 = ""
        Else
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then s2 = " and " & ClsFunction.toPersianSQL("name_h like N'%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' ")
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' ")
        End If
        Call db_goroh_show()
    End Sub

    ''' <summary>
    ''' F12 in the navigator or the combo picks the current row. Unlike the form's own F12, it adds
    ''' no Close of its own, so an error leaves the window open.
    ''' </summary>
    Private Sub BindingNavigator1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown, ComboBoxEx1.KeyDown
        If e.KeyCode = Keys.F12 Then

            Call entakab()

        End If
    End Sub

    ''' <summary>
    ''' The toolbar pick runs the same selection logic as Enter and double-click.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Call entakab()
    End Sub

    ''' <summary>
    ''' Opens Form_tarif_hasab modally and then reloads, exactly like F2 in the form's KeyDown
    ''' handler.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Form_tarif_hasab.ShowDialog()
        Call db_goroh_show()
    End Sub
End Class
