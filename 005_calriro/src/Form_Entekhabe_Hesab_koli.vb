' Copies the selected row of DataGridView1 into text boxes and numeric fields of other forms, then
' closes this form. Its single method, entakab, is a long run of separate If blocks. Each block is
' keyed on a target form's Visible flag and noe value, on that form's combo or tab state, or on
' the string noe_frm, so one call can feed the same row to more than one target. Column 0 is used
' as the code text and column 1 as the name text, and columns 2, 3, 4, 5 and 8 are parsed with Val
' into numeric fields. Option Compare Text makes every noe_frm string test ignore letter case.
Option Compare Text
Partial Public Class Form_Entekhabe_Hesab_koli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only DataGridView1.CurrentRow and writes only to other forms, so everything it
    ''' produces is a side effect. Blocks run top to bottom, and when two blocks touch the same
    ''' control or field, the later assignment wins. Many blocks also clear the deeper fields of the
    ''' side they fill, so those fields do not keep values from an earlier pick. Me.Close runs only
    ''' after every block has finished without an exception.
    ''' </summary>
    Private Sub entakab()
        ' Any exception raised below is caught and dropped. One example is a
        ' NullReferenceException from calling ToString on a cell whose Value is Nothing. The
        ' remaining blocks are then skipped and Me.Close is not reached, so this form stays open,
        ' while assignments already made on other forms remain in place.
        Try
            ' With an empty grid there is no row to read, so nothing is written and the form stays
            ' open. Blocks that read Cells(8) need at least nine grid columns, and those reading
            ' Cells(5) need six. A missing column raises an ArgumentOutOfRangeException, which the
            ' Catch swallows, and that stops the method part way through.
            If Me.DataGridView1.Rows.Count > 0 Then
                ' Form_MororHesab2 receives the row only while it is shown and its noe is
                ' positive. noe 1 fills the first slot: th1, g1, k1, m1, t11, t21, v11 and v21.
                ' Both operands of And are always evaluated, because And does not short-circuit
                ' the way AndAlso does.
                If Form_MororHesab2.Visible = True And Form_MororHesab2.noe > 0 Then
                    If Form_MororHesab2.noe = 1 Then
                        ' The display text is built as code, a spaced dash, then name, with each
                        ' part trimmed. For example, a row holding ' 101 ' and 'Cash' gives '101 -
                        ' Cash'.
                        Form_MororHesab2.th1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) & " - " & Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Else
                        ' Any positive noe other than 1, such as 2 or 7, lands in this Else branch
                        ' and fills the second slot: th2, g2, k2, m2, t12, t22, v12 and v22.
                        Form_MororHesab2.th2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) & " - " & Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    End If


                    ' c1.SelectedIndex decides how many numeric columns are copied. Index 0 copies
                    ' only Cells(2) and Cells(3) into g and k. The m, t and v fields of that slot
                    ' are not touched and keep whatever they held before. An index outside 0 to 4,
                    ' including -1 when nothing is selected, copies no numbers, so only the th
                    ' text above changes.
                    If Form_MororHesab2.c1.SelectedIndex = 0 Then

                        If Form_MororHesab2.noe = 1 Then
                            ' Val reads the leading number of the string and gives 0 when there is
                            ' none. For example, '12' gives 12 and '12A' gives 12. An empty string
                            ' gives 0, and so does a DBNull cell, whose ToString is empty.
                            Form_MororHesab2.g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Form_MororHesab2.k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                        Else
                            Form_MororHesab2.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Form_MororHesab2.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                        End If

                    End If


                    ' Index 1 adds Cells(4), stored into m1 or m2, on top of the two values that
                    ' index 0 copies.
                    If Form_MororHesab2.c1.SelectedIndex = 1 Then

                        If Form_MororHesab2.noe = 1 Then
                            Form_MororHesab2.g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Form_MororHesab2.k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                            ' Example: with noe 1 and a row holding 1, 3 and 7 in Cells(2),
                            ' Cells(3) and Cells(4), this branch leaves g1 = 1, k1 = 3 and m1 = 7.
                            Form_MororHesab2.m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                        Else
                            Form_MororHesab2.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Form_MororHesab2.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                            Form_MororHesab2.m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                        End If

                    End If


                    ' Index 2 adds Cells(5), stored into t11 or t12, after the three values that
                    ' index 1 copies.
                    If Form_MororHesab2.c1.SelectedIndex = 2 Then

                        If Form_MororHesab2.noe = 1 Then
                            Form_MororHesab2.g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Form_MororHesab2.k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                            Form_MororHesab2.m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                            Form_MororHesab2.t11 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                        Else
                            Form_MororHesab2.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Form_MororHesab2.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                            Form_MororHesab2.m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                            Form_MororHesab2.t12 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                        End If

                    End If


                    ' Index 3 copies the deepest set. After Cells(2) to Cells(5) it reads
                    ' Cells(8), not Cells(6), into t21 or t22. Columns 6 and 7 of the grid are
                    ' read nowhere in this method.
                    If Form_MororHesab2.c1.SelectedIndex = 3 Then

                        If Form_MororHesab2.noe = 1 Then
                            Form_MororHesab2.g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Form_MororHesab2.k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                            Form_MororHesab2.m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                            Form_MororHesab2.t11 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                            Form_MororHesab2.t21 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Else
                            Form_MororHesab2.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Form_MororHesab2.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                            Form_MororHesab2.m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                            Form_MororHesab2.t12 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                            Form_MororHesab2.t22 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        End If

                    End If

                    ' Index 4 with c2 at index 0 parses the code column itself, Cells(0), into v11
                    ' or v12. A code such as '0101' becomes 101, so the number loses the leading
                    ' zero while th1 or th2 above still shows it.
                    If Form_MororHesab2.c1.SelectedIndex = 4 And Form_MororHesab2.c2.SelectedIndex = 0 Then

                        If Form_MororHesab2.noe = 1 Then
                            Form_MororHesab2.v11 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Else
                            Form_MororHesab2.v12 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        End If

                    End If



                    ' Index 4 with c2 at index 1 stores Cells(2) in v11 or v12 and the parsed code
                    ' from Cells(0) in v21 or v22. If c1 is at 4 and c2 has any other index, no
                    ' numeric field changes.
                    If Form_MororHesab2.c1.SelectedIndex = 4 And Form_MororHesab2.c2.SelectedIndex = 1 Then

                        If Form_MororHesab2.noe = 1 Then
                            Form_MororHesab2.v11 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Form_MororHesab2.v21 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Else
                            Form_MororHesab2.v12 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Form_MororHesab2.v22 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        End If

                    End If

                End If


                ' From here on, many blocks test noe_frm, a string whose value picks the target
                ' and its boxes. Because of Option Compare Text, a match ignores case. These
                ' noe_frm tests do not check whether the form is visible. In the g blocks, the
                ' code goes to TextBox9, the name to TextBox10, and TextBoxX3 is emptied.
                If noe_frm = "Form_search_sanad_g_v1" Then
                    Form_search_sanad.TextBox9.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.TextBoxX3.Clear()
                End If

                ' The v2 variants use the second group of boxes: TextBox11 and TextBox12 take the
                ' code and name, and TextBoxX4 is the box that g empties and z fills.
                If noe_frm = "Form_search_sanad_g_v2" Then
                    Form_search_sanad.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.TextBoxX4.Clear()
                End If


                ' z_v1 writes the code to TextBoxX3 and the name to TextBox10 without clearing
                ' anything, so TextBox9 keeps the code from an earlier g pick.
                If noe_frm = "Form_search_sanad_z_v1" Then
                    Form_search_sanad.TextBoxX3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If

                ' z_v2 does the same on the second group: the code goes to TextBoxX4, the name to
                ' TextBox12, and TextBox11 is left as it was.
                If noe_frm = "Form_search_sanad_z_v2" Then
                    Form_search_sanad.TextBoxX4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If


                ' The Form_search_sanad_kol g and z blocks repeat the Form_search_sanad mapping
                ' box for box, with the same box names; only the target form differs.
                If noe_frm = "Form_search_sanad_kol_g_v1" Then
                    Form_search_sanad_kol.TextBox9.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad_kol.TextBoxX3.Clear()
                End If

                If noe_frm = "Form_search_sanad_kol_g_v2" Then
                    Form_search_sanad_kol.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad_kol.TextBoxX4.Clear()
                End If


                ' As on Form_search_sanad, the z pick leaves TextBox9 on Form_search_sanad_kol
                ' untouched and overwrites only TextBoxX3 and the name box.
                If noe_frm = "Form_search_sanad_kol_z_v1" Then
                    Form_search_sanad_kol.TextBoxX3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If

                If noe_frm = "Form_search_sanad_kol_z_v2" Then
                    Form_search_sanad_kol.TextBoxX4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If




                ' g_v1 on Form_Taraze_Vabaste11 fills both groups from the same row: TextBox9 and
                ' TextBox10 for the first, TextBox11 and TextBox12 for the second. It then empties
                ' TextBoxX3, TextBoxX4 and all six t boxes. Example: picking code 101 named A
                ' leaves both groups showing 101 and A, with every deeper box blank.
                If noe_frm = "Form_taraztafsili_g_v1" Then
                    Form_Taraze_Vabaste11.TextBox9.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.TextBoxX3.Clear()
                    Form_Taraze_Vabaste11.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.TextBoxX4.Clear()
                    Form_Taraze_Vabaste11.t1.Clear()
                    Form_Taraze_Vabaste11.t2.Clear()
                    Form_Taraze_Vabaste11.t3.Clear()
                    Form_Taraze_Vabaste11.t4.Clear()
                    Form_Taraze_Vabaste11.t5.Clear()
                    Form_Taraze_Vabaste11.t6.Clear()
                End If

                ' g_v2 touches only the second group and the second-side t boxes t4, t5 and t6.
                ' The first group and t1 to t3 are left unchanged.
                If noe_frm = "Form_taraztafsili_g_v2" Then
                    Form_Taraze_Vabaste11.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.TextBoxX4.Clear()
                    Form_Taraze_Vabaste11.t4.Clear()
                    Form_Taraze_Vabaste11.t5.Clear()
                    Form_Taraze_Vabaste11.t6.Clear()
                End If

                ' z_v1 puts the code into both TextBoxX3 and TextBoxX4 and the name into both
                ' TextBox10 and TextBox12, then empties t1 to t6. TextBox9 and TextBox11 keep
                ' their values.
                If noe_frm = "Form_taraztafsili_z_v1" Then
                    Form_Taraze_Vabaste11.TextBoxX3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.t1.Clear()
                    Form_Taraze_Vabaste11.TextBoxX4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.t4.Clear()
                    Form_Taraze_Vabaste11.t1.Clear()
                    Form_Taraze_Vabaste11.t2.Clear()
                    Form_Taraze_Vabaste11.t3.Clear()
                    Form_Taraze_Vabaste11.t4.Clear()
                    Form_Taraze_Vabaste11.t5.Clear()
                    Form_Taraze_Vabaste11.t6.Clear()
                End If
                ' The m blocks fill the t boxes level by level. m1 uses t1 and t4, m2 uses t2 and
                ' t5, and m3 uses t3 and t6; t1 to t3 belong to the first side and t4 to t6 to the
                ' second. Names go to TextBox10 for the first side and TextBox12 for the second.
                ' m1_1 clears t2, t3, t5 and t6, the levels below it on both sides.
                If noe_frm = "Form_taraztafsili_m1_1" Then
                    Form_Taraze_Vabaste11.t1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.t2.Clear()
                    Form_Taraze_Vabaste11.t4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.t5.Clear()
                    Form_Taraze_Vabaste11.t2.Clear()
                    Form_Taraze_Vabaste11.t3.Clear()
                    Form_Taraze_Vabaste11.t5.Clear()
                    Form_Taraze_Vabaste11.t6.Clear()
                End If

                ' m2_1 writes t2 and t5 and clears only t3 and t6, keeping t1 and t4 above it.
                ' Example: with t1 and t4 already 10, picking code 20 gives t2 = t5 = 20 and
                ' leaves t3 and t6 blank.
                If noe_frm = "Form_taraztafsili_m2_1" Then
                    Form_Taraze_Vabaste11.t2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.t3.Clear()
                    Form_Taraze_Vabaste11.t5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.t6.Clear()
                End If

                ' m3_1 is the deepest t level, so there is no box below it to clear.
                If noe_frm = "Form_taraztafsili_m3_1" Then
                    Form_Taraze_Vabaste11.t3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.t6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If

                ' z_v2 comes after the m blocks, but that order has no effect: noe_frm holds one
                ' value, so at most one of these string tests can match.
                If noe_frm = "Form_taraztafsili_z_v2" Then
                    Form_Taraze_Vabaste11.TextBoxX4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.t4.Clear()
                    Form_Taraze_Vabaste11.t5.Clear()
                    Form_Taraze_Vabaste11.t6.Clear()
                End If

                ' The _2 variants fill only the second side: t4, t5 or t6 together with TextBox12.
                ' They clear the second-side t boxes below the chosen level, so t1 to t3 and
                ' TextBox10 are left as they were.
                If noe_frm = "Form_taraztafsili_m1_2" Then
                    Form_Taraze_Vabaste11.t4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.t5.Clear()
                    Form_Taraze_Vabaste11.t6.Clear()
                End If

                If noe_frm = "Form_taraztafsili_m2_2" Then
                    Form_Taraze_Vabaste11.t5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Vabaste11.t6.Clear()
                End If


                If noe_frm = "Form_taraztafsili_m3_2" Then
                    Form_Taraze_Vabaste11.t6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If

                ' This is the same m1 to m3 level scheme used on Form_Taraze_Vabaste11, applied
                ' here to the t boxes and to TextBox10 and TextBox12 of Form_search_sanad.
                If noe_frm = "Form_search_sanad_m1_1" Then
                    Form_search_sanad.t1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.t2.Clear()
                    Form_search_sanad.t4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.t5.Clear()
                    Form_search_sanad.t2.Clear()
                    Form_search_sanad.t3.Clear()
                    Form_search_sanad.t5.Clear()
                    Form_search_sanad.t6.Clear()
                End If


                ' m2_1 keeps t1 and t4 and clears only t3 and t6, the level under it on both
                ' sides.
                If noe_frm = "Form_search_sanad_m2_1" Then
                    Form_search_sanad.t2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.t3.Clear()
                    Form_search_sanad.t5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.t6.Clear()
                End If


                ' m3_1 fills t3 and t6 and has no deeper box to clear.
                If noe_frm = "Form_search_sanad_m3_1" Then
                    Form_search_sanad.t3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.t6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If

                ' m1_2 to m3_2 change only the second side, so t1 to t3 and TextBox10 keep
                ' whatever the first side holds.
                If noe_frm = "Form_search_sanad_m1_2" Then
                    Form_search_sanad.t4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.t5.Clear()
                    Form_search_sanad.t6.Clear()
                End If

                If noe_frm = "Form_search_sanad_m2_2" Then
                    Form_search_sanad.t5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.t6.Clear()
                End If

                If noe_frm = "Form_search_sanad_m3_2" Then
                    Form_search_sanad.t6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If

                ' Form_search_sanad_kol repeats the same m-level scheme, with the same t box names
                ' as Form_search_sanad.
                If noe_frm = "Form_search_sanad_kol_m1_1" Then
                    Form_search_sanad_kol.t1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad_kol.t2.Clear()
                    Form_search_sanad_kol.t4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad_kol.t5.Clear()
                    Form_search_sanad_kol.t2.Clear()
                    Form_search_sanad_kol.t3.Clear()
                    Form_search_sanad_kol.t5.Clear()
                    Form_search_sanad_kol.t6.Clear()
                End If

                If noe_frm = "Form_search_sanad_kol_m2_1" Then
                    Form_search_sanad_kol.t2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad_kol.t3.Clear()
                    Form_search_sanad_kol.t5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad_kol.t6.Clear()
                End If


                If noe_frm = "Form_search_sanad_kol_m3_1" Then
                    Form_search_sanad_kol.t3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad_kol.t6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If

                If noe_frm = "Form_search_sanad_kol_m1_2" Then
                    Form_search_sanad_kol.t4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad_kol.t5.Clear()
                    Form_search_sanad_kol.t6.Clear()
                End If

                If noe_frm = "Form_search_sanad_kol_m2_2" Then
                    Form_search_sanad_kol.t5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad_kol.t6.Clear()
                End If

                If noe_frm = "Form_search_sanad_kol_m3_2" Then
                    Form_search_sanad_kol.t6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If


                ' Form_tarif_hasab takes a row only while it is visible with noe = 1, and the
                ' selected tab's Name decides how many codes are set. Each of the four tab
                ' branches assigns all four of code_g, code_k, code_m and code_t. A deeper tab
                ' copies one more column and sets the rest to 0. Any other tab name leaves this
                ' form unchanged.
                If Form_tarif_hasab.Visible = True And Form_tarif_hasab.noe = 1 Then
                    ' On TabItem2, code_g comes from the code column Cells(0), not from Cells(2)
                    ' as on the other tabs, and the other three codes are set to 0. Example: a row
                    ' with code '3' gives code_g = 3, and TextBoxX4 shows 3.
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem2" Then
                        Form_tarif_hasab.TextBoxX3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_tarif_hasab.code_g = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_tarif_hasab.code_m = 0
                        Form_tarif_hasab.code_t = 0
                        Form_tarif_hasab.code_k = 0
                        Form_tarif_hasab.TextBoxX4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    End If


                    ' TabItem3 copies Cells(2) and Cells(3) into code_g and code_k and sets code_m
                    ' and code_t to 0. The name goes to TextBoxX10 and the code text to TextBoxX9.
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem3" Then
                        Form_tarif_hasab.TextBoxX10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_tarif_hasab.code_g = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                        Form_tarif_hasab.code_k = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                        Form_tarif_hasab.code_t = 0
                        Form_tarif_hasab.code_m = 0
                        Form_tarif_hasab.TextBoxX9.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    End If

                    ' TabItem5 adds Cells(4) into code_m and sets only code_t to 0. The name goes
                    ' to TextBoxX7 and the code to TextBoxX8.
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem5" Then
                        Form_tarif_hasab.TextBoxX7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_tarif_hasab.code_g = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                        Form_tarif_hasab.code_k = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                        Form_tarif_hasab.code_m = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                        Form_tarif_hasab.code_t = 0

                        Form_tarif_hasab.TextBoxX8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    End If

                    ' TabItem22 copies all four codes from Cells(2) to Cells(5), so nothing is set
                    ' to 0 here.
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem22" Then
                        Form_tarif_hasab.TextBoxX11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_tarif_hasab.code_g = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                        Form_tarif_hasab.code_k = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                        Form_tarif_hasab.code_m = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                        Form_tarif_hasab.code_t = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                        Form_tarif_hasab.TextBoxX12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    End If
                End If

                ' Writes the chosen code straight into column 2 of the current row in
                ' Form_sanad_ha1a's grid. Because the test requires Form_search_sanad to be
                ' hidden, that grid is left alone while the search form is shown, and the
                ' Form_search_sanad blocks below receive the row instead.
                If Form_sanad_ha1a.Visible = True And Form_search_sanad.Visible = False And Form_sanad_ha1a.noe > 0 Then
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(2).Value = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If


                ' Form_search_sanad's noe picks the side and depth. noe 1 fills both sides at the
                ' g and k level. noe 2 and 3 go deeper on the first side, while 4, 5 and 6 cover
                ' the second side at the same three depths. On both sides, noe 1 sets code_m,
                ' code_t and the t*2 code to 0.
                If Form_search_sanad.noe = 1 And Form_search_sanad.Visible = True Then
                    Form_search_sanad.TextBox4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_search_sanad.code_k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_search_sanad.code_m1 = 0
                    Form_search_sanad.code_t1 = 0
                    Form_search_sanad.code_t12 = 0
                    ' Each side has one name box and a separate code box per depth. The first side
                    ' shows its name in TextBox4 and its code in TextBox3, TextBox2, TextBox1 or
                    ' TextBoxX1 as the depth grows. The second side uses TextBox8 for the name,
                    ' with TextBox7, TextBox6, TextBox5 and TextBoxX2 for the code.
                    Form_search_sanad.TextBox3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_search_sanad.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_search_sanad.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_search_sanad.code_m2 = 0
                    Form_search_sanad.code_t2 = 0
                    Form_search_sanad.code_t22 = 0
                    Form_search_sanad.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    ' The deeper code boxes on both sides are blanked to match the deeper codes,
                    ' which were just set to 0. This way no box shows a code left over from an
                    ' earlier pick.
                    Form_search_sanad.TextBox2.Clear()

                    Form_search_sanad.TextBox1.Clear()

                    Form_search_sanad.TextBox6.Clear()

                    Form_search_sanad.TextBox5.Clear()

                    Form_search_sanad.TextBoxX1.Clear()

                    Form_search_sanad.TextBoxX2.Clear()
                End If


                ' noe 4 is the second side at the same top level as noe 1. Only code_g2 to
                ' code_t22 and the second-side boxes change, so the first side keeps its earlier
                ' pick.
                If Form_search_sanad.noe = 4 And Form_search_sanad.Visible = True Then
                    Form_search_sanad.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_search_sanad.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_search_sanad.code_m2 = 0
                    Form_search_sanad.code_t2 = 0
                    Form_search_sanad.code_t22 = 0
                    Form_search_sanad.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox6.Clear()

                    Form_search_sanad.TextBox5.Clear()

                    Form_search_sanad.TextBoxX2.Clear()
                End If

                ' Only the first side's depth changes. Deeper first-side values (code_t1,
                ' code_t12, TextBox1, TextBoxX1) are reset; the second side is left as it is.
                If Form_search_sanad.noe = 2 And Form_search_sanad.Visible = True Then
                    ' Example: a row holding 1, 2 and 5 in Cells(2) to Cells(4) leaves code_g1 =
                    ' 1, code_k1 = 2 and code_m1 = 5, with code_t1 and code_t12 both 0.
                    Form_search_sanad.TextBox4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_search_sanad.code_k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_search_sanad.code_m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_search_sanad.code_t1 = 0
                    Form_search_sanad.code_t12 = 0
                    Form_search_sanad.TextBox2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox1.Clear()
                    Form_search_sanad.TextBoxX1.Clear()

                End If


                ' noe 5 sets the second side down to code_m2 and clears the two deeper second-side
                ' boxes, TextBox5 and TextBoxX2, matching what noe 2 does on the first side.
                If Form_search_sanad.noe = 5 And Form_search_sanad.Visible = True Then
                    Form_search_sanad.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_search_sanad.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_search_sanad.code_m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_search_sanad.code_t2 = 0
                    Form_search_sanad.code_t22 = 0
                    Form_search_sanad.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox5.Clear()
                    Form_search_sanad.TextBoxX2.Clear()
                End If

                ' noe 3 goes one level further and reads Cells(5) into code_t1. Below it, only
                ' code_t12 and TextBoxX1 are left to reset.
                If Form_search_sanad.noe = 3 And Form_search_sanad.Visible = True Then
                    Form_search_sanad.TextBox4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_search_sanad.code_k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_search_sanad.code_m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_search_sanad.code_t1 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                    Form_search_sanad.code_t12 = 0

                    Form_search_sanad.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_search_sanad.TextBoxX1.Clear()

                End If


                ' noe 6 does for the second side what noe 3 does for the first: code_t2 from
                ' Cells(5) and the code text in TextBox5. code_t22 and TextBoxX2 are the only
                ' second-side values it resets.
                If Form_search_sanad.noe = 6 And Form_search_sanad.Visible = True Then
                    Form_search_sanad.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_search_sanad.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_search_sanad.code_m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_search_sanad.code_t2 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                    Form_search_sanad.TextBox5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.code_t22 = 0
                    Form_search_sanad.TextBoxX2.Clear()
                End If


                ' The t2 picks are chosen by noe_frm rather than noe, and they do not check
                ' Visible. Each sets the full chain of five codes, with Cells(8) going to code_t12
                ' or code_t22, and nothing is cleared. If a noe block above also matched in the
                ' same call, this block runs after it and overwrites the shared codes.
                If noe_frm = "Form_search_sanad_t2_1" Then
                    Form_search_sanad.TextBox4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_search_sanad.code_k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_search_sanad.code_m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_search_sanad.code_t1 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                    Form_search_sanad.code_t12 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_search_sanad.TextBoxX1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If

                ' t2_2 is the second-side version: it sets code_g2 through code_t22 and shows the
                ' code in TextBoxX2, with the name in TextBox8.
                If noe_frm = "Form_search_sanad_t2_2" Then
                    Form_search_sanad.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_search_sanad.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_search_sanad.code_m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_search_sanad.code_t2 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                    Form_search_sanad.code_t22 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_search_sanad.TextBoxX2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If

                ' For Form_search_sanad_kol, the name and code text go to that form's own boxes,
                ' but the numeric codes are stored on Form_yafte_sanad_kol. Every
                ' Form_search_sanad_kol block below splits its output between the two forms in the
                ' same way.
                If noe_frm = "Form_search_sanad_kol_t2_1" Then
                    Form_search_sanad_kol.TextBox4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_yafte_sanad_kol.code_k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_yafte_sanad_kol.code_m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_yafte_sanad_kol.code_t1 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                    Form_yafte_sanad_kol.code_t12 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_search_sanad_kol.TextBoxX1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If

                If noe_frm = "Form_search_sanad_kol_t2_2" Then
                    Form_search_sanad_kol.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_yafte_sanad_kol.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_yafte_sanad_kol.code_m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_yafte_sanad_kol.code_t2 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                    Form_yafte_sanad_kol.code_t22 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_search_sanad_kol.TextBoxX2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If


                ' noe 7 parses the code column Cells(0) with Val into code_mh1. It puts the name
                ' in TextBox10 and the code text in TextBox9, the same boxes the g_v1 noe_frm
                ' block fills.
                If Form_search_sanad.noe = 7 And Form_search_sanad.Visible = True Then
                    Form_search_sanad.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_mh1 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox9.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If

                ' noe 8 does the same for the second group: code_mh2, with the name in TextBox12
                ' and the code in TextBox11.
                If Form_search_sanad.noe = 8 And Form_search_sanad.Visible = True Then
                    Form_search_sanad.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_search_sanad.code_mh2 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If


                ' In the noe blocks of Form_search_sanad_kol, the first side uses TextBox8 for the
                ' name and TextBox7, TextBox6, TextBox5 and TextBoxX1 for codes by depth. The
                ' second side uses TextBox16 with TextBox15, TextBox14, TextBox13 and TextBoxX2.
                ' noe 1 fills both sides at the top level and sets every deeper code on
                ' Form_yafte_sanad_kol to 0.
                If Form_search_sanad_kol.noe = 1 And Form_search_sanad_kol.Visible = True Then
                    Form_search_sanad_kol.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_yafte_sanad_kol.code_k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_yafte_sanad_kol.code_m1 = 0
                    Form_yafte_sanad_kol.code_t1 = 0
                    Form_yafte_sanad_kol.code_t12 = 0
                    Form_search_sanad_kol.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_search_sanad_kol.TextBox16.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_yafte_sanad_kol.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_yafte_sanad_kol.code_m2 = 0
                    Form_yafte_sanad_kol.code_t2 = 0
                    Form_yafte_sanad_kol.code_t22 = 0
                    Form_search_sanad_kol.TextBox15.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    ' All deeper code boxes on both sides are emptied, matching the deeper codes
                    ' just set to 0.
                    Form_search_sanad_kol.TextBox6.Clear()
                    Form_search_sanad_kol.TextBox14.Clear()
                    Form_search_sanad_kol.TextBox5.Clear()
                    Form_search_sanad_kol.TextBox13.Clear()
                    Form_search_sanad_kol.TextBoxX1.Clear()
                    Form_search_sanad_kol.TextBoxX2.Clear()
                End If


                ' noe 4 repeats the top-level pick for the second side only and clears TextBox14,
                ' TextBox13 and TextBoxX2 below it.
                If Form_search_sanad_kol.noe = 4 And Form_search_sanad_kol.Visible = True Then
                    Form_search_sanad_kol.TextBox16.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_yafte_sanad_kol.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_yafte_sanad_kol.code_m2 = 0
                    Form_yafte_sanad_kol.code_t2 = 0
                    Form_yafte_sanad_kol.code_t22 = 0
                    Form_search_sanad_kol.TextBox15.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox14.Clear()
                    Form_search_sanad_kol.TextBox13.Clear()
                    Form_search_sanad_kol.TextBoxX2.Clear()
                End If

                ' noe 2 moves the first side down to the code_m1 level. TextBox5 and TextBoxX1,
                ' the deeper first-side boxes, are blanked, and code_t1 and code_t12 are set to 0.
                If Form_search_sanad_kol.noe = 2 And Form_search_sanad_kol.Visible = True Then
                    Form_search_sanad_kol.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_yafte_sanad_kol.code_k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_yafte_sanad_kol.code_m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_yafte_sanad_kol.code_t1 = 0
                    Form_yafte_sanad_kol.code_t12 = 0
                    Form_search_sanad_kol.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_search_sanad_kol.TextBox5.Clear()

                    Form_search_sanad_kol.TextBoxX1.Clear()

                End If


                ' noe 5 does for the second side what noe 2 does for the first: code_m2 is set,
                ' code_t2 and code_t22 become 0, and TextBox13 and TextBoxX2 are emptied.
                If Form_search_sanad_kol.noe = 5 And Form_search_sanad_kol.Visible = True Then
                    Form_search_sanad_kol.TextBox16.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_yafte_sanad_kol.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_yafte_sanad_kol.code_m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_yafte_sanad_kol.code_t2 = 0
                    Form_yafte_sanad_kol.code_t22 = 0
                    Form_search_sanad_kol.TextBox14.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox13.Clear()
                    Form_search_sanad_kol.TextBoxX2.Clear()

                End If

                ' noe 3 reads code_t1 from Cells(5). Below it, only code_t12 and TextBoxX1 are
                ' left to reset on the first side.
                If Form_search_sanad_kol.noe = 3 And Form_search_sanad_kol.Visible = True Then
                    Form_search_sanad_kol.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_yafte_sanad_kol.code_k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_yafte_sanad_kol.code_m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_yafte_sanad_kol.code_t1 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                    Form_yafte_sanad_kol.code_t12 = 0
                    Form_search_sanad_kol.TextBox5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_search_sanad_kol.TextBoxX1.Clear()

                End If


                ' noe 6 does for the second side what noe 3 does for the first: code_t2 comes from
                ' Cells(5), the code text goes to TextBox13, and code_t22 and TextBoxX2 are reset.
                If Form_search_sanad_kol.noe = 6 And Form_search_sanad_kol.Visible = True Then
                    Form_search_sanad_kol.TextBox16.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_yafte_sanad_kol.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_yafte_sanad_kol.code_m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_yafte_sanad_kol.code_t2 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                    Form_search_sanad_kol.TextBox13.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_yafte_sanad_kol.code_t22 = 0
                    Form_search_sanad_kol.TextBoxX2.Clear()
                End If


                ' noe 7 here fills both code_mh1 and code_mh2, and both pairs of boxes, from the
                ' same row. noe 7 on Form_search_sanad sets only the first mh code.
                If Form_search_sanad_kol.noe = 7 And Form_search_sanad_kol.Visible = True Then
                    Form_search_sanad_kol.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_mh1 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox9.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_mh2 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If

                ' noe 8 changes only code_mh2 and the second pair, TextBox11 and TextBox12.
                If Form_search_sanad_kol.noe = 8 And Form_search_sanad_kol.Visible = True Then
                    Form_search_sanad_kol.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_yafte_sanad_kol.code_mh2 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_search_sanad_kol.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If


                ' Form_Amare_Mahane noe 1 fills both sides from one row. The code goes to
                ' TextBoxX7 and TextBoxX3, the name to TextBoxX5 and TextBoxX2, and both sides
                ' take code_g and code_k from Cells(2) and Cells(3).
                If Form_Amare_Mahane.noe = 1 And Form_Amare_Mahane.Visible = True Then
                    Form_Amare_Mahane.TextBoxX7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Amare_Mahane.TextBoxX5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Amare_Mahane.TextBoxX3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Amare_Mahane.TextBoxX2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Amare_Mahane.code_g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Amare_Mahane.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Amare_Mahane.code_k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_Amare_Mahane.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                End If


                ' noe 2 sets only the second side: TextBoxX3, TextBoxX2, code_g2 and code_k2. The
                ' first side keeps its values.
                If Form_Amare_Mahane.noe = 2 And Form_Amare_Mahane.Visible = True Then
                    Form_Amare_Mahane.TextBoxX3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Amare_Mahane.TextBoxX2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Amare_Mahane.code_g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Amare_Mahane.code_k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                End If


                ' Form_Daftare_Kol11, Form_Daftare_Moen and Form_Daftare_Tafsili each take the row
                ' whenever visible with any positive noe. All three write the code to TextBox5 and
                ' the name to TextBox6, and they differ only in how many numbers they copy. If
                ' more than one is visible with a positive noe, each receives the same row.
                If Form_Daftare_Kol11.Visible = True And Form_Daftare_Kol11.noe > 0 Then
                    Form_Daftare_Kol11.TextBox5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Daftare_Kol11.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Daftare_Kol11.g = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Daftare_Kol11.k = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                End If

                ' Form_Daftare_Moen copies g and k as above, plus m from Cells(4).
                If Form_Daftare_Moen.Visible = True And Form_Daftare_Moen.noe > 0 Then
                    Form_Daftare_Moen.TextBox5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Daftare_Moen.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Daftare_Moen.g = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Daftare_Moen.k = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_Daftare_Moen.m = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                End If


                ' Form_Daftare_Tafsili copies one level more, adding t from Cells(5).
                If Form_Daftare_Tafsili.Visible = True And Form_Daftare_Tafsili.noe > 0 Then
                    Form_Daftare_Tafsili.TextBox5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Daftare_Tafsili.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Daftare_Tafsili.g = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Daftare_Tafsili.k = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_Daftare_Tafsili.m = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_Daftare_Tafsili.t = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                End If


                ' Form_Taraze_Kol noe 1 sets both sides to the same row: names in TextBox6 and
                ' TextBox8, codes in TextBox5 and TextBox7. Example: Cells(2) = 1 and Cells(3) = 4
                ' give g1 = g2 = 1 and k1 = k2 = 4.
                If Form_Taraze_Kol.Visible = True And Form_Taraze_Kol.noe = 1 Then
                    Form_Taraze_Kol.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Kol.g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Taraze_Kol.k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_Taraze_Kol.TextBox5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Kol.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Kol.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Taraze_Kol.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)

                    Form_Taraze_Kol.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If


                ' noe 2 changes only the second side, so the first side keeps its earlier pick.
                If Form_Taraze_Kol.Visible = True And Form_Taraze_Kol.noe = 2 Then
                    Form_Taraze_Kol.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Kol.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Taraze_Kol.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    Form_Taraze_Kol.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If



                ' The outer Visible test already covers the inner ones, so inside this block only
                ' noe decides which branch runs.
                If Form_Taraze_Moein.Visible = True Then
                    ' noe 1 sets both sides at the g and k level. It resets m1 and m2 and their
                    ' code boxes TextBox11 and TextBox12, so no m value from an earlier pick
                    ' remains under the new one.
                    If Form_Taraze_Moein.Visible = True And Form_Taraze_Moein.noe = 1 Then
                        Form_Taraze_Moein.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Moein.g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                        Form_Taraze_Moein.k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                        Form_Taraze_Moein.TextBox5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                        Form_Taraze_Moein.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Moein.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                        Form_Taraze_Moein.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)

                        Form_Taraze_Moein.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Taraze_Moein.m1 = 0
                        Form_Taraze_Moein.m2 = 0
                        Form_Taraze_Moein.TextBox11.Text = ""

                        Form_Taraze_Moein.TextBox12.Text = ""

                    End If

                    ' noe 2 is the second-side version and resets only m2 and TextBox12.
                    If Form_Taraze_Moein.Visible = True And Form_Taraze_Moein.noe = 2 Then
                        Form_Taraze_Moein.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Moein.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                        Form_Taraze_Moein.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                        Form_Taraze_Moein.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Taraze_Moein.m2 = 0
                        Form_Taraze_Moein.TextBox12.Text = ""

                    End If

                    ' noe 3 sets m1 from Cells(4) and shows the code in TextBox11, writing the
                    ' name over TextBox6, the box noe 1 uses for the first-side name. g1 and k1
                    ' are not changed here.
                    If Form_Taraze_Moein.Visible = True And Form_Taraze_Moein.noe = 3 Then
                        Form_Taraze_Moein.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Moein.m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                        Form_Taraze_Moein.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    End If

                    ' noe 4 does the same for the second side: m2 from Cells(4), the code in
                    ' TextBox12 and the name over TextBox8.
                    If Form_Taraze_Moein.Visible = True And Form_Taraze_Moein.noe = 4 Then
                        Form_Taraze_Moein.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Moein.m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                        Form_Taraze_Moein.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    End If

                End If

                ''*****************************************************************************************

                If Form_Taraze_Jame.noe = 1 And Form_Taraze_Jame.Visible = True Then
                    ' Form_Taraze_Jame stores the last pick as strings: code_h_as and name_h_as
                    ' for the first side, code_h_ta and name_h_ta for the second. Each depth has
                    ' its own pair of code and name boxes. The pairs are t51/n51 and t52/n52 for
                    ' noe 1 and 2, t53/t54 for noe 3 and 4, t55/t56 for noe 5 and 6, t57/t58 for
                    ' the t2 picks, t59/t510 for g_v, and t11/t12 for z_v.
                    Form_Taraze_Jame.code_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n51.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t51.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Taraze_Jame.k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)

                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n52.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t52.Text = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Taraze_Jame.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)


                    ' Every deeper pair on both sides, t53 through t12 and n53 through n12, is
                    ' blanked, so only the new top-level pick is shown.
                    Form_Taraze_Jame.t53.Text = ""
                    Form_Taraze_Jame.n53.Text = ""

                    Form_Taraze_Jame.t54.Text = ""
                    Form_Taraze_Jame.n54.Text = ""


                    Form_Taraze_Jame.t55.Text = ""
                    Form_Taraze_Jame.n55.Text = ""


                    Form_Taraze_Jame.t56.Text = ""
                    Form_Taraze_Jame.n56.Text = ""



                    Form_Taraze_Jame.t57.Text = ""
                    Form_Taraze_Jame.n57.Text = ""

                    Form_Taraze_Jame.t58.Text = ""
                    Form_Taraze_Jame.n58.Text = ""


                    Form_Taraze_Jame.t59.Text = ""
                    Form_Taraze_Jame.n59.Text = ""

                    Form_Taraze_Jame.t510.Text = ""
                    Form_Taraze_Jame.n10.Text = ""

                    Form_Taraze_Jame.t11.Text = ""
                    Form_Taraze_Jame.n11.Text = ""

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""


                    ' The deeper numeric fields on both sides (m, tr, tr12, tr22, gv and zv) are
                    ' set to 0 to match the blank boxes.
                    Form_Taraze_Jame.m1 = 0
                    Form_Taraze_Jame.m2 = 0
                    Form_Taraze_Jame.tr1 = 0
                    Form_Taraze_Jame.tr2 = 0
                    Form_Taraze_Jame.tr12 = 0
                    Form_Taraze_Jame.tr22 = 0
                    Form_Taraze_Jame.gv1 = 0
                    Form_Taraze_Jame.gv2 = 0
                    Form_Taraze_Jame.zv1 = 0
                    Form_Taraze_Jame.zv2 = 0


                    ' The t1 to t6 and nm1 to nm6 boxes are emptied as well; in this method, only
                    ' the vm blocks further down fill them. In those boxes, odd numbers belong to
                    ' the first side and even numbers to the second.
                    Form_Taraze_Jame.t1.Clear()
                    Form_Taraze_Jame.t3.Clear()
                    Form_Taraze_Jame.t5.Clear()
                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm1.Clear()
                    Form_Taraze_Jame.nm3.Clear()
                    Form_Taraze_Jame.nm5.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                End If


                ' noe 2 moves only the second side. It sets code_h_ta, name_h_ta, t52, n52, g2 and
                ' k2, and clears the even-numbered second-side levels below it, leaving every
                ' first-side value alone.
                If Form_Taraze_Jame.noe = 2 And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n52.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t52.Text = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.t54.Text = ""
                    Form_Taraze_Jame.n54.Text = ""

                    Form_Taraze_Jame.t56.Text = ""
                    Form_Taraze_Jame.n56.Text = ""

                    Form_Taraze_Jame.t58.Text = ""
                    Form_Taraze_Jame.n58.Text = ""


                    Form_Taraze_Jame.t510.Text = ""
                    Form_Taraze_Jame.n10.Text = ""

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""


                    Form_Taraze_Jame.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                    Form_Taraze_Jame.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)

                    ' Only the second-side numbers m2, tr2, tr22, gv2 and zv2 are set to 0. m1 and
                    ' the other first-side values keep what an earlier pick stored.
                    Form_Taraze_Jame.m2 = 0
                    Form_Taraze_Jame.tr2 = 0
                    Form_Taraze_Jame.tr22 = 0
                    Form_Taraze_Jame.gv2 = 0
                    Form_Taraze_Jame.zv2 = 0

                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                End If


                ' noe 3 fills the t53/t54 pair for both sides and stores Cells(4) in both m1 and
                ' m2. g1, k1, g2 and k2 are not assigned here, so they keep the values of the last
                ' top-level pick.
                If Form_Taraze_Jame.noe = 3 And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n53.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t53.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n54.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t54.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)


                    ' Everything from the t55/t56 pair down is blanked on both sides, because this
                    ' level sits above them.
                    Form_Taraze_Jame.t55.Text = ""
                    Form_Taraze_Jame.n55.Text = ""

                    Form_Taraze_Jame.t56.Text = ""
                    Form_Taraze_Jame.n56.Text = ""



                    Form_Taraze_Jame.t57.Text = ""
                    Form_Taraze_Jame.n57.Text = ""

                    Form_Taraze_Jame.t58.Text = ""
                    Form_Taraze_Jame.n58.Text = ""


                    Form_Taraze_Jame.t59.Text = ""
                    Form_Taraze_Jame.n59.Text = ""

                    Form_Taraze_Jame.t510.Text = ""
                    Form_Taraze_Jame.n10.Text = ""

                    Form_Taraze_Jame.t11.Text = ""
                    Form_Taraze_Jame.n11.Text = ""

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""

                    ' Example: a row with '6' in Cells(4) leaves m1 = m2 = 6, while tr, tr12,
                    ' tr22, gv and zv on both sides become 0.
                    Form_Taraze_Jame.m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_Taraze_Jame.tr1 = 0
                    Form_Taraze_Jame.tr2 = 0
                    Form_Taraze_Jame.tr12 = 0
                    Form_Taraze_Jame.tr22 = 0
                    Form_Taraze_Jame.gv1 = 0
                    Form_Taraze_Jame.gv2 = 0
                    Form_Taraze_Jame.zv1 = 0
                    Form_Taraze_Jame.zv2 = 0


                    Form_Taraze_Jame.t1.Clear()
                    Form_Taraze_Jame.t3.Clear()
                    Form_Taraze_Jame.t5.Clear()
                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm1.Clear()
                    Form_Taraze_Jame.nm3.Clear()
                    Form_Taraze_Jame.nm5.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                End If

                ' noe 4 is the second-side version: m2 from Cells(4), t54 and n54 filled, and only
                ' the even-numbered deeper levels cleared.
                If Form_Taraze_Jame.noe = 4 And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n54.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t54.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Form_Taraze_Jame.t56.Text = ""
                    Form_Taraze_Jame.n56.Text = ""

                    Form_Taraze_Jame.t58.Text = ""
                    Form_Taraze_Jame.n58.Text = ""


                    Form_Taraze_Jame.t510.Text = ""
                    Form_Taraze_Jame.n10.Text = ""

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""


                    Form_Taraze_Jame.m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    Form_Taraze_Jame.tr2 = 0
                    Form_Taraze_Jame.tr22 = 0
                    Form_Taraze_Jame.gv2 = 0
                    Form_Taraze_Jame.zv2 = 0

                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                End If

                ' noe 5 writes the t55/t56 pair and takes Cells(5) into tr1 and tr2. Everything
                ' from t57 down is blanked on both sides, and tr12, tr22, gv and zv are set to 0.
                ' m1, m2, g and k are not changed.
                If Form_Taraze_Jame.noe = 5 And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n55.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t55.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n56.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t56.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.tr2 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)


                    Form_Taraze_Jame.t57.Text = ""
                    Form_Taraze_Jame.n57.Text = ""

                    Form_Taraze_Jame.t58.Text = ""
                    Form_Taraze_Jame.n58.Text = ""


                    Form_Taraze_Jame.t59.Text = ""
                    Form_Taraze_Jame.n59.Text = ""

                    Form_Taraze_Jame.t510.Text = ""
                    Form_Taraze_Jame.n10.Text = ""

                    Form_Taraze_Jame.t11.Text = ""
                    Form_Taraze_Jame.n11.Text = ""

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""


                    Form_Taraze_Jame.tr1 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                    Form_Taraze_Jame.tr12 = 0
                    Form_Taraze_Jame.tr22 = 0
                    Form_Taraze_Jame.gv1 = 0
                    Form_Taraze_Jame.gv2 = 0
                    Form_Taraze_Jame.zv1 = 0
                    Form_Taraze_Jame.zv2 = 0


                    Form_Taraze_Jame.t1.Clear()
                    Form_Taraze_Jame.t3.Clear()
                    Form_Taraze_Jame.t5.Clear()
                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm1.Clear()
                    Form_Taraze_Jame.nm3.Clear()
                    Form_Taraze_Jame.nm5.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                End If

                ' noe 6 fills only t56, n56 and tr2, then clears the second-side levels under it
                ' and sets tr22, gv2 and zv2 to 0.
                If Form_Taraze_Jame.noe = 6 And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n56.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t56.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Form_Taraze_Jame.t58.Text = ""
                    Form_Taraze_Jame.n58.Text = ""


                    Form_Taraze_Jame.t510.Text = ""
                    Form_Taraze_Jame.n10.Text = ""

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""


                    Form_Taraze_Jame.tr2 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                    Form_Taraze_Jame.tr22 = 0
                    Form_Taraze_Jame.gv2 = 0
                    Form_Taraze_Jame.zv2 = 0

                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                End If


                ' The t2 picks come through noe_frm, but these also check Visible. t2_1 puts the
                ' row into both t57/n57 and t58/n58 and reads Cells(8) into tr12 and tr22. If a
                ' noe block above also matched, it ran first and blanked t57 and t58, and this
                ' block then fills them again.
                If noe_frm = "Form_taraz_j_t2_1" And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n57.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t57.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n58.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t58.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.tr22 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)


                    ' The g_v and z_v pairs and the vm boxes below this level are emptied on both
                    ' sides, and gv and zv are set to 0. m and tr keep their values.
                    Form_Taraze_Jame.t59.Text = ""
                    Form_Taraze_Jame.n59.Text = ""


                    Form_Taraze_Jame.t510.Text = ""
                    Form_Taraze_Jame.n10.Text = ""

                    Form_Taraze_Jame.t11.Text = ""
                    Form_Taraze_Jame.n11.Text = ""

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""


                    Form_Taraze_Jame.tr12 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Taraze_Jame.gv1 = 0
                    Form_Taraze_Jame.gv2 = 0
                    Form_Taraze_Jame.zv1 = 0
                    Form_Taraze_Jame.zv2 = 0


                    Form_Taraze_Jame.t1.Clear()
                    Form_Taraze_Jame.t3.Clear()
                    Form_Taraze_Jame.t5.Clear()
                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm1.Clear()
                    Form_Taraze_Jame.nm3.Clear()
                    Form_Taraze_Jame.nm5.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()

                End If

                ' t2_2 updates only t58, n58 and tr22, then clears the second-side levels below
                ' them.
                If noe_frm = "Form_taraz_j_t2_2" And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n58.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t58.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Form_Taraze_Jame.t510.Text = ""
                    Form_Taraze_Jame.n10.Text = ""

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""


                    Form_Taraze_Jame.tr22 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Taraze_Jame.gv2 = 0
                    Form_Taraze_Jame.zv2 = 0

                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()

                End If


                ' g_v1 first fills t59/n59 and sets gv1 from the parsed code in Cells(0), then
                ' clears the levels below on both sides. Its second half then fills t510/n10 and
                ' gv2 from the same row, exactly as the g_v2 branch does. m, tr, tr12 and tr22 are
                ' not reset here. Example: code '0205' gives gv1 = gv2 = 205.
                If noe_frm = "Form_taraz_j_g_v1" And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n59.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t59.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.t510.Text = ""
                    Form_Taraze_Jame.n10.Text = ""

                    Form_Taraze_Jame.t11.Text = ""
                    Form_Taraze_Jame.n11.Text = ""

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""


                    Form_Taraze_Jame.gv1 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.gv2 = 0
                    Form_Taraze_Jame.zv1 = 0
                    Form_Taraze_Jame.zv2 = 0

                    Form_Taraze_Jame.t1.Clear()
                    Form_Taraze_Jame.t3.Clear()
                    Form_Taraze_Jame.t5.Clear()
                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm1.Clear()
                    Form_Taraze_Jame.nm3.Clear()
                    Form_Taraze_Jame.nm5.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()

                    ' This second half sets the second side from the same row, so the t510 and n10
                    ' that were emptied above now show the pick.
                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t510.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""


                    Form_Taraze_Jame.gv2 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.zv2 = 0

                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                ElseIf noe_frm = "Form_taraz_j_g_v2" And Form_Taraze_Jame.Visible = True Then
                    ' g_v2 changes only the second side. It also empties the z_v second box and
                    ' sets zv2 to 0, since that level lies below it.
                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t510.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""


                    Form_Taraze_Jame.gv2 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.zv2 = 0

                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                End If

                ' z_v1 follows the same two-half shape for the t11/t12 pair and zv1/zv2. The first
                ' half clears t12 and n12 and sets zv2 to 0, and the second half then fills them
                ' again from the same row. The gv values are not touched.
                If noe_frm = "Form_taraz_j_z_v1" And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.t12.Text = ""
                    Form_Taraze_Jame.n12.Text = ""

                    Form_Taraze_Jame.zv1 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.zv2 = 0

                    Form_Taraze_Jame.t1.Clear()
                    Form_Taraze_Jame.t3.Clear()
                    Form_Taraze_Jame.t5.Clear()
                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm1.Clear()
                    Form_Taraze_Jame.nm3.Clear()
                    Form_Taraze_Jame.nm5.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()

                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Form_Taraze_Jame.zv2 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                ElseIf noe_frm = "Form_taraz_j_z_v2" And Form_Taraze_Jame.Visible = True Then

                    ' z_v2 fills only t12, n12 and zv2 and clears the even-numbered vm boxes
                    ' below.
                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.n12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Form_Taraze_Jame.zv2 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                End If

                ' The vm picks write codes into the t1 to t6 boxes and names into nm1 to nm6; they
                ' set no numeric field, only code_h_as, code_h_ta and their names. vm11 fills
                ' t1/nm1 and t2/nm2 and empties t3 to t6 and nm3 to nm6.
                If noe_frm = "Form_taraz_j_z_vm11" And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.nm1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.t3.Clear()
                    Form_Taraze_Jame.t5.Clear()

                    Form_Taraze_Jame.t2.Clear()
                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm3.Clear()
                    Form_Taraze_Jame.nm5.Clear()
                    Form_Taraze_Jame.nm2.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()

                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.nm2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                ElseIf noe_frm = "Form_taraz_j_z_vm12" And Form_Taraze_Jame.Visible = True Then
                    ' vm12 fills only t2 and nm2 and empties t4, t6, nm4 and nm6, so t1 and nm1
                    ' keep the first side's pick.
                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.nm2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()
                End If


                ' vm21 fills the middle pairs, t3/nm3 and t4/nm4, and clears t5, t6, nm5 and nm6.
                ' t1 and t2 are left as they were.
                If noe_frm = "Form_taraz_j_z_vm21" And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.nm3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.t5.Clear()

                    Form_Taraze_Jame.t4.Clear()
                    Form_Taraze_Jame.t6.Clear()


                    Form_Taraze_Jame.nm5.Clear()
                    Form_Taraze_Jame.nm4.Clear()
                    Form_Taraze_Jame.nm6.Clear()

                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.nm4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm6.Clear()
                ElseIf noe_frm = "Form_taraz_j_z_vm22" And Form_Taraze_Jame.Visible = True Then
                    ' vm22 fills only t4 and nm4 and clears t6 and nm6 beneath it.
                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.nm4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm6.Clear()
                End If


                ' vm31 fills only the first-side box t5/nm5 and clears t6 and nm6. Unlike vm11 and
                ' vm21, it does not also fill the second side; vm32 sets that side on its own.
                If noe_frm = "Form_taraz_j_z_vm31" And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_as = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.nm5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Taraze_Jame.t6.Clear()

                    Form_Taraze_Jame.nm6.Clear()
                End If

                If noe_frm = "Form_taraz_j_z_vm32" And Form_Taraze_Jame.Visible = True Then
                    Form_Taraze_Jame.code_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Taraze_Jame.name_h_ta = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.nm6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Taraze_Jame.t6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If

                ''*****************************************************************************************

                If Form_Taraze_Tafzili.Visible = True Then

                    ' Form_Taraze_Tafzili noe 1 fills both sides at the g and k level. Names go to
                    ' TextBox6 and TextBox8, codes to TextBox5 and TextBox7. It then sets t1, t2,
                    ' m1, m2, t12 and t22 to 0 and blanks every deeper box. In this method, t12,
                    ' t22, TextBoxX1 and TextBoxX4 are only ever reset, never given a pick.
                    If Form_Taraze_Tafzili.Visible = True And Form_Taraze_Tafzili.noe = 1 Then
                        Form_Taraze_Tafzili.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Tafzili.g1 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                        Form_Taraze_Tafzili.k1 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                        Form_Taraze_Tafzili.TextBox5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                        Form_Taraze_Tafzili.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Tafzili.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                        Form_Taraze_Tafzili.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)

                        Form_Taraze_Tafzili.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Taraze_Tafzili.t1 = 0
                        Form_Taraze_Tafzili.t2 = 0
                        Form_Taraze_Tafzili.m1 = 0
                        Form_Taraze_Tafzili.m2 = 0
                        Form_Taraze_Tafzili.TextBox11.Text = ""

                        Form_Taraze_Tafzili.TextBox12.Text = ""
                        Form_Taraze_Tafzili.TextBox13.Text = ""

                        Form_Taraze_Tafzili.TextBox14.Text = ""

                        Form_Taraze_Tafzili.TextBoxX1.Text = ""

                        Form_Taraze_Tafzili.t12 = 0

                        Form_Taraze_Tafzili.TextBoxX4.Text = ""
                        Form_Taraze_Tafzili.t22 = 0
                        Form_Taraze_Tafzili.TextBoxX2.Text = ""

                        Form_Taraze_Tafzili.TextBoxX3.Text = ""

                    End If

                    ' noe 2 resets only second-side values: t2, m2 and t22, and the boxes
                    ' TextBox12, TextBox14, TextBoxX4 and TextBoxX3.
                    If Form_Taraze_Tafzili.Visible = True And Form_Taraze_Tafzili.noe = 2 Then
                        Form_Taraze_Tafzili.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Tafzili.g2 = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                        Form_Taraze_Tafzili.k2 = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                        Form_Taraze_Tafzili.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                        Form_Taraze_Tafzili.t2 = 0

                        Form_Taraze_Tafzili.m2 = 0
                        Form_Taraze_Tafzili.TextBox12.Text = ""
                        Form_Taraze_Tafzili.TextBox14.Text = ""
                        Form_Taraze_Tafzili.TextBoxX4.Text = ""

                        Form_Taraze_Tafzili.t22 = 0

                        Form_Taraze_Tafzili.TextBoxX3.Text = ""

                    End If

                    ' noe 3 sets m1 from Cells(4), shows the code in TextBox11, and writes the
                    ' name over TextBox6. Its resets reach both sides: t1 and t2, TextBox13 and
                    ' TextBox14, TextBoxX1 to TextBoxX4, t12 and t22. m2 and TextBox12 are kept.
                    If Form_Taraze_Tafzili.Visible = True And Form_Taraze_Tafzili.noe = 3 Then
                        Form_Taraze_Tafzili.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Tafzili.m1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                        Form_Taraze_Tafzili.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Taraze_Tafzili.t1 = 0
                        Form_Taraze_Tafzili.t2 = 0
                        Form_Taraze_Tafzili.TextBox13.Text = ""
                        Form_Taraze_Tafzili.TextBox14.Text = ""
                        Form_Taraze_Tafzili.TextBoxX1.Text = ""

                        Form_Taraze_Tafzili.t12 = 0
                        Form_Taraze_Tafzili.TextBoxX4.Text = ""
                        Form_Taraze_Tafzili.t22 = 0

                        Form_Taraze_Tafzili.TextBoxX2.Text = ""

                        Form_Taraze_Tafzili.TextBoxX3.Text = ""

                    End If

                    ' Second side at the m depth. t2 and the second-side TextBoxX4 and t22 are
                    ' reset; the first side is left unchanged.
                    If Form_Taraze_Tafzili.Visible = True And Form_Taraze_Tafzili.noe = 4 Then
                        Form_Taraze_Tafzili.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Tafzili.m2 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                        Form_Taraze_Tafzili.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                        Form_Taraze_Tafzili.t2 = 0

                        Form_Taraze_Tafzili.TextBox14.Text = ""
                        Form_Taraze_Tafzili.TextBoxX4.Text = ""
                        Form_Taraze_Tafzili.t22 = 0
                        Form_Taraze_Tafzili.TextBoxX3.Text = ""

                    End If

                    ' noe 5 reads Cells(5) into t1, puts the code in TextBox13 and the name in
                    ' TextBoxX2, then clears TextBoxX1, TextBoxX4, t12 and t22. m1 and m2 are left
                    ' as they were.
                    If Form_Taraze_Tafzili.Visible = True And Form_Taraze_Tafzili.noe = 5 Then
                        Form_Taraze_Tafzili.TextBoxX2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Tafzili.t1 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                        Form_Taraze_Tafzili.TextBox13.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                        Form_Taraze_Tafzili.TextBoxX1.Text = ""

                        Form_Taraze_Tafzili.t12 = 0
                        Form_Taraze_Tafzili.TextBoxX4.Text = ""
                        Form_Taraze_Tafzili.t22 = 0
                    End If

                    ' noe 6 is the second-side version: t2 from Cells(5), the code in TextBox14
                    ' and the name in TextBoxX3. Then TextBoxX4 and t22 are reset.
                    If Form_Taraze_Tafzili.Visible = True And Form_Taraze_Tafzili.noe = 6 Then
                        Form_Taraze_Tafzili.TextBoxX3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Tafzili.t2 = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                        Form_Taraze_Tafzili.TextBox14.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                        Form_Taraze_Tafzili.TextBoxX4.Text = ""

                        Form_Taraze_Tafzili.t22 = 0
                    End If

                End If

                ' Form_Taraze_Vabaste11 noe 1 parses the code column Cells(0) into both m1 and m2
                ' and shows the code and name in both groups. These are the same boxes the
                ' taraztafsili noe_frm blocks above write. If both paths match, the boxes end up
                ' with the same text either way.
                If Form_Taraze_Vabaste11.Visible = True Then
                    If Form_Taraze_Vabaste11.Visible = True And Form_Taraze_Vabaste11.noe = 1 Then
                        Form_Taraze_Vabaste11.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Vabaste11.m1 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Taraze_Vabaste11.TextBox9.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

                        Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Vabaste11.m2 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Taraze_Vabaste11.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    End If

                    ' noe 2 changes only m2 and the second group, TextBox11 and TextBox12.
                    If Form_Taraze_Vabaste11.Visible = True And Form_Taraze_Vabaste11.noe = 2 Then
                        Form_Taraze_Vabaste11.TextBox12.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Taraze_Vabaste11.m2 = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Taraze_Vabaste11.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    End If
                End If

                ' Closing is the last step, after every matching target has been updated. An
                ' exception in any block above skips it, so the form stays open on the same row.
                Me.Close()
            End If
        Catch ex As Exception

        End Try


    End Sub
End Class
