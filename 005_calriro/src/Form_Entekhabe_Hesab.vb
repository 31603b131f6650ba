' Copies the row picked in DataGridView1 back into whichever form asked for it, then closes this
' picker. The single routine entakab runs a long series of independent tests, and each test that
' holds copies cells of the current row into one target form's boxes and code fields. The tests
' use the shared strings noe_db_show and noe_frm, along with each target form's Visible flag and
' numeric noe field. Throughout, column 0 is written as the code text, column 1 as the name text,
' and columns 2, 3, 4, 5 and 8 as numbers through Val. No block uses ElseIf, so several blocks can
' fire in one call, and a later block overwrites any box an earlier one wrote. Option Compare Text
' makes every string test below case-insensitive, so a noe_frm of "FORM_TARAZ_J_G_V1" matches the
' same block as the lower-case spelling.
Option Compare Text

Partial Public Class Form_Entekhabe_Hesab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only DataGridView1.CurrentRow, so a row must be current when this runs. If CurrentRow
    ''' is Nothing, a cell Value is Nothing, a needed tab is not selected, or a block asks for a
    ''' column the grid lacks (the highest index used is 8), the exception goes to the empty Catch.
    ''' The blocks after the failing one do not run and Me.Close is skipped, so the picker stays
    ''' open. Anything written before the failure stays on the target forms.
    ''' </summary>
    Private Sub entakab()
        Try

            ' The first fourteen tests route into Form_Ep_Taviz_Cod_V2 only while it is visible.
            ' noe_db_show picks the grid column, and noe_frm "1" or "2" picks the first box (t1 to
            ' t4) or the second box (t8 to t14). VB's And does not short-circuit, so all three
            ' comparisons are evaluated on every test.
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "g" And noe_frm = "1" Then
                ' Val turns the cell text into a number before it becomes Text, so leading zeros
                ' and trailing non-digits are lost: "0105" shows as "105" and "12A" as "12". A
                ' cell whose text is empty gives Val 0, so t1 then shows "0" rather than staying
                ' blank.
                Form_Ep_Taviz_Cod_V2.t1.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If
            ' noe_frm is compared as text, so "1" and "2" are string matches, not numbers. The two
            ' tests can never both hold in one call, because noe_frm holds a single value.
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "g" And noe_frm = "2" Then
                ' Same column 0 read as the "g" case above, sent to the second box t8.
                Form_Ep_Taviz_Cod_V2.t8.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "k" And noe_frm = "1" Then
                ' For "k" the number comes from column 3 instead of column 0, the same column that
                ' later blocks store in fields whose names end in k.
                Form_Ep_Taviz_Cod_V2.t2.Text = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "k" And noe_frm = "2" Then
                ' Column 3 again, sent to the second box t9.
                Form_Ep_Taviz_Cod_V2.t9.Text = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "m" And noe_frm = "1" Then
                ' For "m" column 4 is read. For "t1" (below) column 5 is read. Each box keeps only
                ' the numeric prefix that Val extracts.
                Form_Ep_Taviz_Cod_V2.t3.Text = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "m" And noe_frm = "2" Then
                Form_Ep_Taviz_Cod_V2.t10.Text = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "t1" And noe_frm = "1" Then
                ' Column 5 feeds t4 for the first box.
                Form_Ep_Taviz_Cod_V2.t4.Text = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "t1" And noe_frm = "2" Then
                ' Column 5 feeds t11 for the second box.
                Form_Ep_Taviz_Cod_V2.t11.Text = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "t2" And noe_frm = "1" Then

            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "t2" And noe_frm = "2" Then
                ' The "t2" mode is the first place column 8 is read. A grid with fewer than nine
                ' columns throws here, and the picker does not close.
                Form_Ep_Taviz_Cod_V2.t12.Text = Val(DataGridView1.CurrentRow.Cells.Item(8).Value.ToString)
            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "gv" And noe_frm = "1" Then

            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "gv" And noe_frm = "2" Then
                ' "gv" and "zgv" read column 0 like "g", so a given row produces the same number
                ' whichever of these three modes is active.
                Form_Ep_Taviz_Cod_V2.t13.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "zgv" And noe_frm = "1" Then

            End If
            If Form_Ep_Taviz_Cod_V2.Visible = True And noe_db_show = "zgv" And noe_frm = "2" Then
                ' t14 is blanked before the new value is set, so its Text passes through an empty
                ' string even when the same code is picked twice in a row. The final value is
                ' still Val of column 0.
                Form_Ep_Taviz_Cod_V2.t14.Text = ""
                Form_Ep_Taviz_Cod_V2.t14.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If


            'copy
            If Form_Ep_Copy.Visible = True And noe_db_show = "g" And noe_frm = "1" Then
                ' The same routing is repeated for Form_Ep_Copy with identical column choices, and
                ' here every mode has a target box: "1" fills t1 to t7 and "2" fills t8 to t14. If
                ' both this form and Form_Ep_Taviz_Cod_V2 are visible, both receive the value in
                ' the same call.
                Form_Ep_Copy.t1.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "g" And noe_frm = "2" Then
                ' Column 0 into t8, the second-box counterpart of t1.
                Form_Ep_Copy.t8.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "k" And noe_frm = "1" Then
                ' "k" reads column 3 into t2 or t9, as on the other form.
                Form_Ep_Copy.t2.Text = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "k" And noe_frm = "2" Then
                Form_Ep_Copy.t9.Text = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "m" And noe_frm = "1" Then
                Form_Ep_Copy.t3.Text = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "m" And noe_frm = "2" Then
                Form_Ep_Copy.t10.Text = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "t1" And noe_frm = "1" Then
                Form_Ep_Copy.t4.Text = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "t1" And noe_frm = "2" Then
                Form_Ep_Copy.t11.Text = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "t2" And noe_frm = "1" Then
                ' t5 and t12 both take column 8. For example, a column 8 cell of "3" writes "3",
                ' and an empty one writes "0".
                Form_Ep_Copy.t5.Text = Val(DataGridView1.CurrentRow.Cells.Item(8).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "t2" And noe_frm = "2" Then
                Form_Ep_Copy.t12.Text = Val(DataGridView1.CurrentRow.Cells.Item(8).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "gv" And noe_frm = "1" Then
                ' "gv" writes column 0 into t6 or t13, so after this block t6 shows the same
                ' number t1 would show for that row.
                Form_Ep_Copy.t6.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "gv" And noe_frm = "2" Then
                Form_Ep_Copy.t13.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "zgv" And noe_frm = "1" Then
                ' "zgv" also reads column 0, into t7 or t14. Unlike t14 on Form_Ep_Taviz_Cod_V2,
                ' t7 is not blanked first.
                Form_Ep_Copy.t7.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If
            If Form_Ep_Copy.Visible = True And noe_db_show = "zgv" And noe_frm = "2" Then
                Form_Ep_Copy.t14.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If

            '************

            If noe_frm = "Form_search_sanad_g_v1" Then
                ' The remaining noe_frm cases use Trim instead of Val, so codes stay as text:
                ' "0105 " becomes "0105", not "105". The g_v1 case puts the code and name (columns
                ' 0 and 1) into TextBox9/TextBox10.
                Form_search_sanad.TextBox9.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                ' TextBoxX3 and TextBoxX4, and t1 to t6 below, are emptied, so nothing from an
                ' earlier pick stays next to the new code.
                Form_search_sanad.TextBoxX3.Clear()
                ' The second pair, TextBox11/TextBox12, gets the same code and name, so after a
                ' g_v1 pick both ends hold the same row.
                Form_search_sanad.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.TextBoxX4.Clear()
                Form_search_sanad.t1.Clear()
                Form_search_sanad.t2.Clear()
                Form_search_sanad.t3.Clear()
                Form_search_sanad.t4.Clear()
                Form_search_sanad.t5.Clear()
                Form_search_sanad.t6.Clear()
            End If

            If noe_frm = "Form_search_sanad_g_v2" Then
                ' The _v2 variant touches only the second pair and clears only TextBoxX4 and t4 to
                ' t6. The first pair and t1 to t3 keep their earlier contents.
                Form_search_sanad.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.TextBoxX4.Clear()
                Form_search_sanad.t4.Clear()
                Form_search_sanad.t5.Clear()
                Form_search_sanad.t6.Clear()

            End If

            If noe_frm = "Form_search_sanad_z_v1" Then
                ' The _z_v1 variant writes the code into TextBoxX3 and TextBoxX4 instead of
                ' TextBox9 and TextBox11. It still fills both name boxes, TextBox10 and TextBox12.
                Form_search_sanad.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                ' By the end of this block every one of t1 to t6 is empty.
                Form_search_sanad.t4.Clear()
                Form_search_sanad.t1.Clear()
                Form_search_sanad.t2.Clear()
                Form_search_sanad.t3.Clear()
                Form_search_sanad.t4.Clear()
                Form_search_sanad.t5.Clear()
                Form_search_sanad.t6.Clear()

            End If

            If noe_frm = "Form_search_sanad_z_v2" Then
                ' _z_v2 sets only TextBoxX4 and TextBox12 and clears t4 to t6, leaving the first
                ' end untouched.
                Form_search_sanad.TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.t4.Clear()
                Form_search_sanad.t5.Clear()
                Form_search_sanad.t6.Clear()

            End If

            If noe_frm = "Form_search_sanad_kol_g_v1" Then
                ' The four Form_search_sanad_kol_* cases write the same boxes, in the same order,
                ' as the four Form_search_sanad_* cases above, only on Form_search_sanad_kol.
                Form_search_sanad_kol.TextBox9.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad_kol.TextBoxX3.Clear()
                Form_search_sanad_kol.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad_kol.TextBoxX4.Clear()
                Form_search_sanad_kol.t1.Clear()
                Form_search_sanad_kol.t2.Clear()
                Form_search_sanad_kol.t3.Clear()
                Form_search_sanad_kol.t4.Clear()
                Form_search_sanad_kol.t5.Clear()
                Form_search_sanad_kol.t6.Clear()
            End If

            If noe_frm = "Form_search_sanad_kol_g_v2" Then
                ' Second-end-only variant for Form_search_sanad_kol, clearing TextBoxX4 and t4 to
                ' t6.
                Form_search_sanad_kol.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad_kol.TextBoxX4.Clear()
                Form_search_sanad_kol.t4.Clear()
                Form_search_sanad_kol.t5.Clear()
                Form_search_sanad_kol.t6.Clear()

            End If

            If noe_frm = "Form_search_sanad_kol_z_v1" Then
                ' Code goes into TextBoxX3 and TextBoxX4 and the name into TextBox10 and
                ' TextBox12, and then t1 to t6 are all emptied.
                Form_search_sanad_kol.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad_kol.TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad_kol.t4.Clear()
                Form_search_sanad_kol.t1.Clear()
                Form_search_sanad_kol.t2.Clear()
                Form_search_sanad_kol.t3.Clear()
                Form_search_sanad_kol.t4.Clear()
                Form_search_sanad_kol.t5.Clear()
                Form_search_sanad_kol.t6.Clear()

            End If

            If noe_frm = "Form_search_sanad_kol_z_v2" Then
                ' _z_v2 for Form_search_sanad_kol changes only TextBoxX4 and TextBox12.
                Form_search_sanad_kol.TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad_kol.t4.Clear()
                Form_search_sanad_kol.t5.Clear()
                Form_search_sanad_kol.t6.Clear()

            End If

            If noe_frm = "Form_taraztafsili_g_v1" Then
                ' The Form_taraztafsili_* cases write only code and name into
                ' Form_Taraze_Vabaste11 and clear no t boxes. g_v1 fills TextBox9/TextBox10 and
                ' empties TextBoxX3.
                Form_Taraze_Vabaste11.TextBox9.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Vabaste11.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Vabaste11.TextBoxX3.Clear()
            End If

            If noe_frm = "Form_taraztafsili_g_v2" Then
                ' g_v2 fills TextBox11/TextBox12 and empties TextBoxX4.
                Form_Taraze_Vabaste11.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Vabaste11.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Vabaste11.TextBoxX4.Clear()
            End If

            If noe_frm = "Form_taraztafsili_z_v1" Then
                ' z_v1 puts the code in TextBoxX3 and the name in TextBox10. Nothing is cleared,
                ' so TextBox9 keeps its earlier text.
                Form_Taraze_Vabaste11.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Vabaste11.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)

            End If

            If noe_frm = "Form_taraztafsili_z_v2" Then
                ' z_v2 puts the code in TextBoxX4 and the name in TextBox12, again clearing
                ' nothing.
                Form_Taraze_Vabaste11.TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Vabaste11.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)

            End If
            'taref hesab
            With Form_tarif_hasab
                ' Form_tarif_hasab is handled only while visible with noe 1, and the selected
                ' tab's Name decides how many numeric columns are read. Each deeper tab reads one
                ' more column and sets the unused code fields to 0. For example, on TabItem5 a row
                ' whose columns 2, 3 and 4 read "1", "2" and "3" gives code_g 1, code_k 2, code_m
                ' 3 and code_t 0.
                If Form_tarif_hasab.Visible = True And Form_tarif_hasab.noe = 1 Then
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem2" Then
                        ' On TabItem2, code_g is taken from column 0, the row's own code, whereas
                        ' the later tabs take code_g from column 2. The other three code fields
                        ' are reset to 0.
                        .TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                        .code_g = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                        .code_m = 0
                        .code_t = 0
                        .code_k = 0
                        .TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    End If
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem3" Then
                        .TextBoxX10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                        ' TabItem3 reads columns 2 and 3, zeros code_t and code_m, and shows the
                        ' trimmed code and name in TextBoxX9 and TextBoxX10.
                        .code_g = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                        .code_k = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                        .code_t = 0
                        .code_m = 0
                        .TextBoxX9.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    End If
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem5" Then
                        ' TabItem5 adds column 4 for code_m, with the name in TextBoxX7 and the
                        ' code in TextBoxX8.
                        .TextBoxX7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                        .code_g = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                        .code_k = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                        .code_m = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                        .code_t = 0
                        .TextBoxX8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    End If
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem22" Then
                        ' TabItem22 reads columns 2 to 5. None of the code fields is forced to 0
                        ' here; one only ends up 0 when its cell is empty or non-numeric.
                        .TextBoxX11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                        .code_g = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                        .code_k = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                        .code_m = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                        .code_t = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                        .TextBoxX12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    End If
                End If
            End With

            'sanad
            If Form_sanad_ha1a.Visible = True And Form_search_sanad.Visible = False And Form_sanad_ha1a.noe > 0 Then
                ' The trimmed code is written straight into cell 2 of Form_sanad_ha1a's current
                ' grid row. This happens only while Form_search_sanad is hidden, so a pick made
                ' for the search form does not also land in that grid. Any positive noe on
                ' Form_sanad_ha1a enables the write; 0 or a negative value skips it.
                Form_sanad_ha1a.DataGridView1.CurrentRow.Cells.Item(2).Value = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If

            '***********

            If Form_search_sanad.noe = 1 And Form_search_sanad.Visible = True Then
                'moein
                Form_search_sanad.TextBox4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                ' Form_search_sanad noe 1 fills both ends from one row: columns 2 and 3 go into
                ' code_g1/code_k1 and into code_g2/code_k2, and the deeper fields are set to 0.
                ' For example, columns 2 and 3 of "4" and "7" give code_g1 = code_g2 = 4 and
                ' code_k1 = code_k2 = 7.
                Form_search_sanad.code_g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_search_sanad.code_k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_search_sanad.code_m1 = 0
                Form_search_sanad.code_t1 = 0
                Form_search_sanad.code_t12 = 0
                Form_search_sanad.TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                Form_search_sanad.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_search_sanad.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_search_sanad.code_m2 = 0
                Form_search_sanad.code_t2 = 0
                Form_search_sanad.code_t22 = 0
                Form_search_sanad.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                ' The boxes for the deeper levels on both ends are emptied, alongside the fields
                ' that were just set to 0.
                Form_search_sanad.TextBox2.Clear()
                Form_search_sanad.TextBox1.Clear()
                Form_search_sanad.TextBox6.Clear()
                Form_search_sanad.TextBox5.Clear()
                Form_search_sanad.TextBoxX1.Clear()
                Form_search_sanad.TextBoxX2.Clear()

            End If
            If Form_search_sanad.noe = 4 And Form_search_sanad.Visible = True Then
                ' noe 4 is the second-end-only form of noe 1: only code_g2/code_k2 and
                ' TextBox7/TextBox8 change, and only TextBox6, TextBox5 and TextBoxX2 are cleared.
                Form_search_sanad.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_search_sanad.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_search_sanad.code_m2 = 0
                Form_search_sanad.code_t2 = 0
                Form_search_sanad.code_t22 = 0
                Form_search_sanad.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad.TextBox6.Clear()
                Form_search_sanad.TextBox5.Clear()
                Form_search_sanad.TextBoxX2.Clear()
            End If

            If Form_search_sanad.noe = 2 And Form_search_sanad.Visible = True Then
                ' noe 2 and noe 5 go one level deeper than noe 1 and noe 4, reading column 4 into
                ' code_m1 or code_m2. noe 3 and noe 6 go deeper again with column 5. At each level
                ' only the boxes below it are cleared.
                Form_search_sanad.TextBox4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.code_g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_search_sanad.code_k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_search_sanad.code_m1 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_search_sanad.code_t1 = 0
                Form_search_sanad.code_t12 = 0
                Form_search_sanad.TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                Form_search_sanad.TextBox1.Clear()
                Form_search_sanad.TextBoxX1.Clear()
            End If
            If Form_search_sanad.noe = 5 And Form_search_sanad.Visible = True Then


                ' For example, a row whose columns 2, 3 and 4 read "1", "2" and "30" leaves
                ' code_g2 1, code_k2 2, code_m2 30 and code_t2 and code_t22 at 0. TextBox6 gets
                ' the trimmed code, and TextBox5 and TextBoxX2 end up empty.
                Form_search_sanad.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_search_sanad.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_search_sanad.code_m2 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_search_sanad.code_t2 = 0
                Form_search_sanad.code_t22 = 0
                Form_search_sanad.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                Form_search_sanad.TextBox5.Clear()
                Form_search_sanad.TextBoxX2.Clear()

            End If

            If Form_search_sanad.noe = 3 And Form_search_sanad.Visible = True Then
                Form_search_sanad.TextBox4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.code_g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_search_sanad.code_k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_search_sanad.code_m1 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_search_sanad.code_t1 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                Form_search_sanad.code_t12 = 0
                ' noe 3 puts the code in TextBox1 and clears only TextBoxX1, the one box below it
                ' on the first end.
                Form_search_sanad.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                Form_search_sanad.TextBoxX1.Clear()

            End If
            If Form_search_sanad.noe = 6 And Form_search_sanad.Visible = True Then
                Form_search_sanad.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_search_sanad.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_search_sanad.code_m2 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_search_sanad.code_t2 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                Form_search_sanad.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                ' code_t22 is reset after the text is written; neither statement reads the other,
                ' so their order has no effect.
                Form_search_sanad.code_t22 = 0
                Form_search_sanad.TextBoxX2.Clear()

            End If

            ' The _t2_ cases are the deepest level, with column 8 feeding code_t12 or code_t22.
            ' They are keyed on noe_frm alone, with no check of noe or Visible, so they write even
            ' when Form_search_sanad is hidden.
            If noe_frm = "Form_search_sanad_t2_1" Then
                Form_search_sanad.TextBox4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.code_g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_search_sanad.code_k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_search_sanad.code_m1 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_search_sanad.code_t1 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                Form_search_sanad.code_t12 = Val(DataGridView1.CurrentRow.Cells.Item(8).Value.ToString)
                Form_search_sanad.TextBoxX1.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If
            ' Second-end deepest level: columns 2 to 5 and 8 go into the code_*2 fields and the
            ' code into TextBoxX2.
            If noe_frm = "Form_search_sanad_t2_2" Then
                Form_search_sanad.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_search_sanad.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_search_sanad.code_m2 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_search_sanad.code_t2 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                Form_search_sanad.code_t22 = Val(DataGridView1.CurrentRow.Cells.Item(8).Value.ToString)
                Form_search_sanad.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If

            If noe_frm = "Form_search_sanad_kol_t2_1" Then
                Form_search_sanad_kol.TextBox4.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                ' Here the text goes to Form_search_sanad_kol while the numeric parts go to
                ' Form_yafte_sanad_kol's fields, so the visible code and its numbers end up on two
                ' different forms.
                Form_yafte_sanad_kol.code_g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_yafte_sanad_kol.code_k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_yafte_sanad_kol.code_m1 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_yafte_sanad_kol.code_t1 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                Form_yafte_sanad_kol.code_t12 = Val(DataGridView1.CurrentRow.Cells.Item(8).Value.ToString)
                Form_search_sanad_kol.TextBoxX1.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If
            If noe_frm = "Form_search_sanad_kol_t2_2" Then
                Form_search_sanad_kol.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                ' The same split applies on the second end: TextBox8 and TextBoxX2 on
                ' Form_search_sanad_kol, and the code_*2 fields on Form_yafte_sanad_kol.
                Form_yafte_sanad_kol.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_yafte_sanad_kol.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_yafte_sanad_kol.code_m2 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_yafte_sanad_kol.code_t2 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                Form_yafte_sanad_kol.code_t22 = Val(DataGridView1.CurrentRow.Cells.Item(8).Value.ToString)
                Form_search_sanad_kol.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If

            If Form_search_sanad.noe = 7 And Form_search_sanad.Visible = True Then
                ' noe 7 stores the row's own code (column 0) as a number in code_mh1 and shows
                ' code and name in TextBox9/TextBox10.
                Form_search_sanad.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.code_mh1 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad.TextBox9.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)


            End If
            ' noe 8 does the same for the second end, code_mh2 with TextBox11/TextBox12.
            If Form_search_sanad.noe = 8 And Form_search_sanad.Visible = True Then
                Form_search_sanad.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_search_sanad.code_mh2 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

            End If


            'kol
            If Form_search_sanad_kol.noe = 1 And Form_search_sanad_kol.Visible = True Then

                ' For Form_search_sanad_kol, noe 1 fills two box pairs, TextBox7/TextBox8 and
                ' TextBox15/TextBox16, while both sets of code parts go into Form_yafte_sanad_kol.
                ' Deeper parts are zeroed and the deeper boxes on both sides are cleared.
                Form_search_sanad_kol.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_yafte_sanad_kol.code_g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_yafte_sanad_kol.code_k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_yafte_sanad_kol.code_m1 = 0
                Form_yafte_sanad_kol.code_t1 = 0
                Form_yafte_sanad_kol.code_t12 = 0
                Form_search_sanad_kol.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox16.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_yafte_sanad_kol.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_yafte_sanad_kol.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_yafte_sanad_kol.code_m2 = 0
                Form_yafte_sanad_kol.code_t2 = 0
                Form_yafte_sanad_kol.code_t22 = 0
                Form_search_sanad_kol.TextBox15.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                Form_search_sanad_kol.TextBox6.Clear()
                Form_search_sanad_kol.TextBox14.Clear()
                Form_search_sanad_kol.TextBox5.Clear()
                Form_search_sanad_kol.TextBox13.Clear()
                Form_search_sanad_kol.TextBoxX1.Clear()
                Form_search_sanad_kol.TextBoxX2.Clear()

            End If
            If Form_search_sanad_kol.noe = 4 And Form_search_sanad_kol.Visible = True Then
                ' noe 4 updates only the TextBox15/TextBox16 side and the code_*2 fields, then
                ' clears TextBox14, TextBox13 and TextBoxX2 below them.
                Form_search_sanad_kol.TextBox16.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_yafte_sanad_kol.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_yafte_sanad_kol.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_yafte_sanad_kol.code_m2 = 0
                Form_yafte_sanad_kol.code_t2 = 0
                Form_yafte_sanad_kol.code_t22 = 0
                Form_search_sanad_kol.TextBox15.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox14.Clear()
                Form_search_sanad_kol.TextBox13.Clear()
                Form_search_sanad_kol.TextBoxX2.Clear()
            End If

            If Form_search_sanad_kol.noe = 2 And Form_search_sanad_kol.Visible = True Then
                ' noe 2 adds column 4 into code_m1 and shows the code in TextBox6, clearing
                ' TextBox5 and TextBoxX1 below it.
                Form_search_sanad_kol.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_yafte_sanad_kol.code_g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_yafte_sanad_kol.code_k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_yafte_sanad_kol.code_m1 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_yafte_sanad_kol.code_t1 = 0
                Form_yafte_sanad_kol.code_t12 = 0
                Form_search_sanad_kol.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                Form_search_sanad_kol.TextBox5.Clear()
                Form_search_sanad_kol.TextBoxX1.Clear()

            End If
            If Form_search_sanad_kol.noe = 5 And Form_search_sanad_kol.Visible = True Then
                Form_search_sanad_kol.TextBox16.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_yafte_sanad_kol.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_yafte_sanad_kol.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_yafte_sanad_kol.code_m2 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_yafte_sanad_kol.code_t2 = 0
                Form_yafte_sanad_kol.code_t22 = 0

                ' noe 5 puts the code in TextBox14, the second-side box that matches TextBox6, and
                ' clears TextBox13 and TextBoxX2.
                Form_search_sanad_kol.TextBox14.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox13.Clear()
                Form_search_sanad_kol.TextBoxX2.Clear()


            End If


            ' noe 3 adds column 5 into code_t1 and shows the code in TextBox5, leaving only
            ' TextBoxX1 to clear.
            If Form_search_sanad_kol.noe = 3 And Form_search_sanad_kol.Visible = True Then
                Form_search_sanad_kol.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_yafte_sanad_kol.code_g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_yafte_sanad_kol.code_k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_yafte_sanad_kol.code_m1 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_yafte_sanad_kol.code_t1 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                Form_yafte_sanad_kol.code_t12 = 0
                Form_search_sanad_kol.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                Form_search_sanad_kol.TextBoxX1.Clear()
            End If
            If Form_search_sanad_kol.noe = 6 And Form_search_sanad_kol.Visible = True Then
                Form_search_sanad_kol.TextBox16.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_yafte_sanad_kol.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_yafte_sanad_kol.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_yafte_sanad_kol.code_m2 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_yafte_sanad_kol.code_t2 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                ' noe 6 shows the code in TextBox13 and sets code_t2 from column 5. code_t22 is
                ' zeroed and TextBoxX2 cleared.
                Form_search_sanad_kol.TextBox13.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_yafte_sanad_kol.code_t22 = 0

                Form_search_sanad_kol.TextBoxX2.Clear()

            End If

            If Form_search_sanad_kol.noe = 7 And Form_search_sanad_kol.Visible = True Then
                ' On this form noe 7 sets both code_mh1 and code_mh2 and both name/code pairs to
                ' the same row. On Form_search_sanad, noe 7 sets only the first end.
                Form_search_sanad_kol.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_yafte_sanad_kol.code_mh1 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox9.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                Form_search_sanad_kol.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_yafte_sanad_kol.code_mh2 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)


            End If
            If Form_search_sanad_kol.noe = 8 And Form_search_sanad_kol.Visible = True Then

                ' noe 8 changes only the second end: TextBox12, code_mh2 and TextBox11.
                Form_search_sanad_kol.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_yafte_sanad_kol.code_mh2 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_search_sanad_kol.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

            End If

            'amar
            If Form_Amare_MahaneDeh.noe = 1 And Form_Amare_MahaneDeh.Visible Then
                ' Form_Amare_MahaneDeh noe 1 sets both ends of its range (TextBoxX7/TextBoxX5 and
                ' TextBoxX3/TextBoxX2) and both code pairs from columns 2 and 3. Nothing is
                ' cleared or zeroed here.
                Form_Amare_MahaneDeh.TextBoxX7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Amare_MahaneDeh.TextBoxX5.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Amare_MahaneDeh.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Amare_MahaneDeh.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Amare_MahaneDeh.code_g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Amare_MahaneDeh.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Amare_MahaneDeh.code_k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_Amare_MahaneDeh.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
            End If
            ' noe 2 replaces only the second end and code_g2/code_k2.
            If Form_Amare_MahaneDeh.noe = 2 And Form_Amare_MahaneDeh.Visible Then
                Form_Amare_MahaneDeh.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Amare_MahaneDeh.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Amare_MahaneDeh.code_g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Amare_MahaneDeh.code_k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
            End If


            'kol
            If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.noe > 0 Then
                ' The three Form_Daftare_* forms accept any positive noe, and each reads a longer
                ' run of columns: Form_Daftare_Kol11 takes columns 2 and 3 into g and k. With noe
                ' 0 a form is left alone even when visible.
                Form_Daftare_Kol11.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Daftare_Kol11.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Daftare_Kol11.g = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Daftare_Kol11.k = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
            End If
            'Moein
            If Form_Daftare_Moen.Visible And Form_Daftare_Moen.noe > 0 Then
                ' Form_Daftare_Moen also takes column 4 into m.
                Form_Daftare_Moen.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Daftare_Moen.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Daftare_Moen.g = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Daftare_Moen.k = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_Daftare_Moen.m = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
            End If
            'tafsili
            If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.noe > 0 Then
                ' Form_Daftare_Tafsili reads columns 2 to 5 into g, k, m and t.
                Form_Daftare_Tafsili.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Daftare_Tafsili.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Daftare_Tafsili.g = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Daftare_Tafsili.k = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_Daftare_Tafsili.m = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_Daftare_Tafsili.t = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
            End If
            '*********************

            If Form_Taraze_Kol.Visible And Form_Taraze_Kol.noe = 1 Then '--moein
                ' Form_Taraze_Kol noe 1 copies the row to both ends: TextBox5/TextBox6 with g1/k1,
                ' and TextBox7/TextBox8 with g2/k2.
                Form_Taraze_Kol.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Kol.g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Taraze_Kol.k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_Taraze_Kol.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                Form_Taraze_Kol.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Kol.g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Taraze_Kol.k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_Taraze_Kol.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

            End If
            ' noe 2 replaces only the second end, so g1, k1 and TextBox5/TextBox6 keep an earlier
            ' pick.
            If Form_Taraze_Kol.Visible And Form_Taraze_Kol.noe = 2 Then
                Form_Taraze_Kol.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Kol.g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Taraze_Kol.k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_Taraze_Kol.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

            End If
            'moein
            If Form_Taraze_Moein.Visible Then
                ' Form_Taraze_Moein noe 1 and noe 2 set g and k from columns 2 and 3. noe 3 and
                ' noe 4 change only a name box and m1 or m2 from column 4, leaving g and k as an
                ' earlier pick set them.
                If Form_Taraze_Moein.Visible And Form_Taraze_Moein.noe = 1 Then
                    Form_Taraze_Moein.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Moein.g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                    Form_Taraze_Moein.k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                    Form_Taraze_Moein.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                    Form_Taraze_Moein.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Moein.g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                    Form_Taraze_Moein.k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                    Form_Taraze_Moein.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)


                    ' A new g/k pick zeros both m values and blanks their boxes, so an earlier
                    ' column 4 choice cannot stay paired with a different g/k.
                    Form_Taraze_Moein.m1 = 0
                    Form_Taraze_Moein.m2 = 0

                    Form_Taraze_Moein.TextBox11.Text = ""
                    Form_Taraze_Moein.TextBox12.Text = ""
                End If
                ' noe 2 resets only m2 and TextBox12, leaving the first end and m1 intact.
                If Form_Taraze_Moein.Visible And Form_Taraze_Moein.noe = 2 Then
                    Form_Taraze_Moein.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Moein.g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                    Form_Taraze_Moein.k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                    Form_Taraze_Moein.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                    Form_Taraze_Moein.m2 = 0

                    Form_Taraze_Moein.TextBox12.Text = ""

                End If

                ' noe 3 takes m1 from column 4 and writes the name into TextBox6, the box noe 1
                ' uses for the first end's name.
                If Form_Taraze_Moein.Visible And Form_Taraze_Moein.noe = 3 Then
                    Form_Taraze_Moein.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Moein.m1 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                    Form_Taraze_Moein.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                End If
                ' noe 4 takes m2 from column 4, with the name in TextBox8 and the code in
                ' TextBox12.
                If Form_Taraze_Moein.Visible And Form_Taraze_Moein.noe = 4 Then
                    Form_Taraze_Moein.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Moein.m2 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                    Form_Taraze_Moein.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                End If
            End If

            'tarazjame0
            If Form_Taraze_Jame.noe = 1 And Form_Taraze_Jame.Visible Then


                ' Form_Taraze_Jame forms a cascade of box pairs: the t box gets the code and the n
                ' box the name. Each pick clears the pairs and zeros the fields that lie below it.
                ' Odd noe values and the _1, _v1 cases record the pick in code_h_as/name_h_as;
                ' even values and the _2, _v2 cases use code_h_ta/name_h_ta.
                Form_Taraze_Jame.code_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)

                Form_Taraze_Jame.n51.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t51.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Taraze_Jame.k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)

                ' noe 1 is the top of the cascade, so every other pair from t52/n52 down to
                ' t12/n12 is blanked.
                Form_Taraze_Jame.t52.Text = ""
                Form_Taraze_Jame.n52.Text = ""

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


                ' Every numeric field except g1 and k1 is set to 0, including g2 and k2 of the
                ' other side.
                Form_Taraze_Jame.g2 = 0
                Form_Taraze_Jame.k2 = 0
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


            End If
            If Form_Taraze_Jame.noe = 2 And Form_Taraze_Jame.Visible Then

                ' noe 2 is a second-side pick: it records code_h_ta/name_h_ta and fills t52/n52.
                Form_Taraze_Jame.code_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)

                Form_Taraze_Jame.n52.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                ' This is the one write on Form_Taraze_Jame that uses Val instead of Trim, so a
                ' code of "0105" shows as "105" in t52 while code_h_ta keeps "0105".
                Form_Taraze_Jame.t52.Text = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                ' A second-side pick clears only the even pairs below it (t54, t56, t58, t510/n10,
                ' t12/n12), leaving every first-side pair intact.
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

                ' g2 and k2 come from columns 2 and 3. m2 and the deeper second-side fields are
                ' zeroed, and the first-side fields are not touched.
                Form_Taraze_Jame.g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                Form_Taraze_Jame.k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                Form_Taraze_Jame.m2 = 0
                Form_Taraze_Jame.tr2 = 0
                Form_Taraze_Jame.tr22 = 0
                Form_Taraze_Jame.gv2 = 0
                Form_Taraze_Jame.zv2 = 0


            End If
            If Form_Taraze_Jame.noe = 3 And Form_Taraze_Jame.Visible Then

                ' noe 3 is a first-side pick one level down: it records code_h_as/name_h_as and
                ' fills t53/n53.
                Form_Taraze_Jame.code_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)

                Form_Taraze_Jame.n53.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t53.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                ' A first-side pick below the top clears pairs on both sides from the next level
                ' down but keeps the pairs above it, such as t51/n51 and t52/n52.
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

                ' m1 comes from column 4. g1 and k1 are not changed, so they keep the values from
                ' an earlier noe 1 pick.
                Form_Taraze_Jame.m1 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_Taraze_Jame.m2 = 0
                Form_Taraze_Jame.tr1 = 0
                Form_Taraze_Jame.tr2 = 0
                Form_Taraze_Jame.tr12 = 0
                Form_Taraze_Jame.tr22 = 0
                Form_Taraze_Jame.gv1 = 0
                Form_Taraze_Jame.gv2 = 0
                Form_Taraze_Jame.zv1 = 0
                Form_Taraze_Jame.zv2 = 0


            End If
            If Form_Taraze_Jame.noe = 4 And Form_Taraze_Jame.Visible Then

                ' noe 4 fills t54/n54 and clears only the even pairs below it.
                Form_Taraze_Jame.code_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)

                Form_Taraze_Jame.n54.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t54.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.t56.Text = ""
                Form_Taraze_Jame.n56.Text = ""
                Form_Taraze_Jame.t58.Text = ""
                Form_Taraze_Jame.n58.Text = ""
                Form_Taraze_Jame.t510.Text = ""
                Form_Taraze_Jame.n10.Text = ""
                Form_Taraze_Jame.t12.Text = ""
                Form_Taraze_Jame.n12.Text = ""

                ' m2 comes from column 4. Like noe 2, this leaves all first-side fields alone.
                Form_Taraze_Jame.m2 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                Form_Taraze_Jame.tr2 = 0
                Form_Taraze_Jame.tr22 = 0
                Form_Taraze_Jame.gv2 = 0
                Form_Taraze_Jame.zv2 = 0

            End If

            If Form_Taraze_Jame.noe = 5 And Form_Taraze_Jame.Visible Then

                ' noe 5 fills t55/n55 and clears every pair from t56 down on both sides.
                Form_Taraze_Jame.code_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)

                Form_Taraze_Jame.n55.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t55.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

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

                ' tr1 reads column 5. m1, g1 and k1 are not reset, so this deeper pick builds on
                ' the earlier levels.
                Form_Taraze_Jame.tr1 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                Form_Taraze_Jame.tr2 = 0
                Form_Taraze_Jame.tr12 = 0
                Form_Taraze_Jame.tr22 = 0
                Form_Taraze_Jame.gv1 = 0
                Form_Taraze_Jame.gv2 = 0
                Form_Taraze_Jame.zv1 = 0
                Form_Taraze_Jame.zv2 = 0


            End If
            If Form_Taraze_Jame.noe = 6 And Form_Taraze_Jame.Visible Then
                ' noe 6 fills t56/n56 and clears the even pairs t58, t510/n10 and t12 below it.
                Form_Taraze_Jame.code_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)

                Form_Taraze_Jame.n56.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t56.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.t58.Text = ""
                Form_Taraze_Jame.n58.Text = ""
                Form_Taraze_Jame.t510.Text = ""
                Form_Taraze_Jame.n10.Text = ""
                Form_Taraze_Jame.t12.Text = ""
                Form_Taraze_Jame.n12.Text = ""
                ' tr2 reads column 5, and the deeper second-side fields tr22, gv2 and zv2 are
                ' zeroed.
                Form_Taraze_Jame.tr2 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                Form_Taraze_Jame.tr22 = 0
                Form_Taraze_Jame.gv2 = 0
                Form_Taraze_Jame.zv2 = 0

            End If

            If noe_frm = "Form_taraz_j_t2_1" And Form_Taraze_Jame.Visible Then
                ' Unlike the noe tests, the noe_frm cases for this form are keyed on the shared
                ' string, yet they still require Form_Taraze_Jame to be visible.
                Form_Taraze_Jame.code_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)

                Form_Taraze_Jame.n57.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t57.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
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
                ' Column 8 goes into tr12. The gv and zv fields on both sides are zeroed because
                ' they sit below this level.
                Form_Taraze_Jame.tr12 = Val(DataGridView1.CurrentRow.Cells.Item(8).Value.ToString)
                Form_Taraze_Jame.tr22 = 0
                Form_Taraze_Jame.gv1 = 0
                Form_Taraze_Jame.gv2 = 0
                Form_Taraze_Jame.zv1 = 0
                Form_Taraze_Jame.zv2 = 0

            End If
            If noe_frm = "Form_taraz_j_t2_2" And Form_Taraze_Jame.Visible Then
                ' _t2_2 fills t58/n58, sets tr22 from column 8, and zeros gv2 and zv2.
                Form_Taraze_Jame.code_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)

                Form_Taraze_Jame.n58.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t58.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.t510.Text = ""
                Form_Taraze_Jame.n10.Text = ""
                Form_Taraze_Jame.t12.Text = ""
                Form_Taraze_Jame.n12.Text = ""
                Form_Taraze_Jame.tr22 = Val(DataGridView1.CurrentRow.Cells.Item(8).Value.ToString)
                Form_Taraze_Jame.gv2 = 0
                Form_Taraze_Jame.zv2 = 0
            End If

            ' _g_v1 fills t59/n59 and clears t510/n10, t11/n11 and t12/n12.
            If noe_frm = "Form_taraz_j_g_v1" And Form_Taraze_Jame.Visible Then
                Form_Taraze_Jame.code_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.n59.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t59.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.t510.Text = ""
                Form_Taraze_Jame.n10.Text = ""
                Form_Taraze_Jame.t11.Text = ""
                Form_Taraze_Jame.n11.Text = ""
                Form_Taraze_Jame.t12.Text = ""
                Form_Taraze_Jame.n12.Text = ""
                ' The _g_v cases read column 0 itself as a number, so a code cell of "0105" gives
                ' gv1 = 105. The _z_v cases below do the same for zv1 and zv2.
                Form_Taraze_Jame.gv1 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.gv2 = 0
                Form_Taraze_Jame.zv1 = 0
                Form_Taraze_Jame.zv2 = 0
            End If
            ' _g_v2 writes the code into t510 and the name into n10, then clears only t12/n12.
            If noe_frm = "Form_taraz_j_g_v2" And Form_Taraze_Jame.Visible Then
                Form_Taraze_Jame.code_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.n10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t510.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.t12.Text = ""
                Form_Taraze_Jame.n12.Text = ""

                Form_Taraze_Jame.gv2 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.zv2 = 0
            End If

            ' _z_v1 fills t11/n11, clears t12/n12 and sets zv1 from column 0.
            If noe_frm = "Form_taraz_j_z_v1" And Form_Taraze_Jame.Visible Then
                Form_Taraze_Jame.code_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_as = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.n11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.t12.Text = ""
                Form_Taraze_Jame.n12.Text = ""
                Form_Taraze_Jame.zv1 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.zv2 = 0
            End If
            ' _z_v2 is the bottom of the cascade, so nothing is cleared after it.
            If noe_frm = "Form_taraz_j_z_v2" And Form_Taraze_Jame.Visible Then
                Form_Taraze_Jame.code_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                Form_Taraze_Jame.name_h_ta = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.n12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                Form_Taraze_Jame.t12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                ' zv2 is the only field set here, from column 0.
                Form_Taraze_Jame.zv2 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            End If

            '*********************

            'tafzili
            If Form_Taraze_Tafzili.Visible Then
                ' Form_Taraze_Tafzili follows the same layered pattern across g/k, m, t and
                ' t12/t22. noe 1 to 6 choose a level and a side, and each pick zeros the deeper
                ' fields and blanks their boxes.
                If Form_Taraze_Tafzili.Visible And Form_Taraze_Tafzili.noe = 1 Then
                    Form_Taraze_Tafzili.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Tafzili.g1 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                    Form_Taraze_Tafzili.k1 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                    Form_Taraze_Tafzili.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    Form_Taraze_Tafzili.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Tafzili.g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                    Form_Taraze_Tafzili.k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                    Form_Taraze_Tafzili.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                    ' noe 1 resets everything below g/k on both sides: t1, t2, m1, m2, t12 and
                    ' t22, together with the boxes that show them.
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
                If Form_Taraze_Tafzili.Visible And Form_Taraze_Tafzili.noe = 2 Then
                    ' noe 2 changes only the second side, so t1, m1, t12 and their boxes keep
                    ' their values.
                    Form_Taraze_Tafzili.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Tafzili.g2 = Val(DataGridView1.CurrentRow.Cells.Item(2).Value.ToString)
                    Form_Taraze_Tafzili.k2 = Val(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString)
                    Form_Taraze_Tafzili.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    Form_Taraze_Tafzili.t2 = 0
                    Form_Taraze_Tafzili.m2 = 0
                    Form_Taraze_Tafzili.TextBox12.Text = ""
                    Form_Taraze_Tafzili.TextBox14.Text = ""
                    Form_Taraze_Tafzili.TextBoxX4.Text = ""
                    Form_Taraze_Tafzili.t22 = 0
                    Form_Taraze_Tafzili.TextBoxX3.Text = ""

                End If

                If Form_Taraze_Tafzili.Visible And Form_Taraze_Tafzili.noe = 3 Then
                    Form_Taraze_Tafzili.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    ' noe 3 sets m1 from column 4 and clears the t-level boxes on both sides, but
                    ' leaves m2 and TextBox12 unchanged.
                    Form_Taraze_Tafzili.m1 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                    Form_Taraze_Tafzili.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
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
                ' noe 4 sets m2 from column 4 and clears only the second side's t-level boxes and
                ' fields.
                If Form_Taraze_Tafzili.Visible And Form_Taraze_Tafzili.noe = 4 Then
                    Form_Taraze_Tafzili.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Tafzili.m2 = Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString)
                    Form_Taraze_Tafzili.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    Form_Taraze_Tafzili.t2 = 0
                    Form_Taraze_Tafzili.TextBox14.Text = ""
                    Form_Taraze_Tafzili.TextBoxX4.Text = ""
                    Form_Taraze_Tafzili.t22 = 0
                    Form_Taraze_Tafzili.TextBoxX3.Text = ""

                End If
                If Form_Taraze_Tafzili.Visible And Form_Taraze_Tafzili.noe = 5 Then
                    ' noe 5 writes the name to TextBoxX2 rather than TextBox6 and reads column 5
                    ' into t1, then clears the t12/t22 level below it on both sides.
                    Form_Taraze_Tafzili.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Tafzili.t1 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                    Form_Taraze_Tafzili.TextBox13.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    Form_Taraze_Tafzili.TextBoxX1.Text = ""
                    Form_Taraze_Tafzili.t12 = 0
                    Form_Taraze_Tafzili.TextBoxX4.Text = ""
                    Form_Taraze_Tafzili.t22 = 0
                End If
                If Form_Taraze_Tafzili.Visible And Form_Taraze_Tafzili.noe = 6 Then
                    Form_Taraze_Tafzili.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    ' noe 6 is the second-side counterpart: it touches only t2, t22 and their
                    ' boxes, with the name in TextBoxX3.
                    Form_Taraze_Tafzili.t2 = Val(DataGridView1.CurrentRow.Cells.Item(5).Value.ToString)
                    Form_Taraze_Tafzili.TextBox14.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    Form_Taraze_Tafzili.TextBoxX4.Text = ""
                    Form_Taraze_Tafzili.t22 = 0
                End If
            End If


            'TARAZE VABASTE
            If Form_Taraze_Vabaste11.Visible Then
                If Form_Taraze_Vabaste11.Visible And Form_Taraze_Vabaste11.noe = 1 Then
                    ' Form_Taraze_Vabaste11 noe 1 stores column 0 as a number in both m1 and m2
                    ' and shows the row at both ends, so a code of "12" sets m1 = m2 = 12.
                    Form_Taraze_Vabaste11.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Vabaste11.m1 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox9.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Vabaste11.m2 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                End If
                ' noe 2 changes only the second end, that is m2, TextBox11 and TextBox12.
                If Form_Taraze_Vabaste11.Visible And Form_Taraze_Vabaste11.noe = 2 Then

                    Form_Taraze_Vabaste11.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells.Item(1).Value.ToString)
                    Form_Taraze_Vabaste11.m2 = Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
                    Form_Taraze_Vabaste11.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                End If

            End If

            ' Closing the picker is the last step inside the Try, so it happens only when every
            ' block above finished without an exception.
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
