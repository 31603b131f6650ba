' Takes the account picked in this window and hands it to the other form named by the shared
' string active_form, then closes. Under tab TabItem7 the code, name and numeric parts come from
' the current row of DataGridView1. When DataGridView2 has rows, its current row adds the
' sub-account parts. Under TabItem12 every value comes from the current row of DataGridView3.
' Depending on the target, entakab fills text boxes, integer fields or cells of the target's
' current grid row, and some targets also save the parts with an UPDATE through
' objDbfunctions.FunQry. Both active_form and the target's current row must be set before entakab
' runs.
Partial Public Class Form_entakhab_hasab_asli_vabaste12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the account chosen on the active tab into the form named by active_form, then closes
    ''' this window. The fields copied are its code, its name and its numeric code parts. The
    ''' branches are separate Ifs on distinct strings, so at most one of them runs. An unmatched
    ''' active_form writes nothing but still closes. Any exception jumps to the Catch, which shows
    ''' it and skips Me.Close(). The window then stays open, and every write made before the failure
    ''' stays in place.
    ''' </summary>
    Private Sub entakab()
        ' Two things jump straight to the Catch. A cell whose Value is Nothing throws
        ' NullReferenceException at .ToString, and so does a grid with no current row, where
        ' CurrentRow is Nothing. In both cases the lines before the failing one in the same branch
        ' have already changed the target form.
        Try


            ' Each tab is chosen by its Name string, and the two tab tests are separate Ifs on
            ' different names, so at most one block runs per call. If a third tab is selected,
            ' neither block runs and the window just closes. If SelectedTab is Nothing, reading
            ' .Name throws and the Catch shows the message.
            If TabControl1.SelectedTab.Name = "TabItem7" Then

                ' The target is the current row of
                ' D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3. Cells 2 and 3 get the display
                ' code and name, and the parts are then saved to p_taahodat_estekhdam_hesab. The
                ' row to update is found by the trimmed text of TextBoxX5 together with the
                ' numeric value of cell 0 of that same current row.
                If active_form = "taahodat_Estekhdam" Then
                    ' Every branch under TabItem7 uses this same test to mean "no sub-account
                    ' chosen". In that path only DataGridView1 is read and the sub-account parts
                    ' become zero. Once DataGridView2 has at least one row, the Else path reads
                    ' its CurrentRow, so that grid must also have a current row or the Catch takes
                    ' over.
                    If DataGridView2.Rows.Count < 1 Then
                        ' In DataGridView1, cell 0 holds the account code text and cell 1 its
                        ' name. Trim removes only leading and trailing spaces, so " 101 " is shown
                        ' as "101" and inner spaces stay.
                        D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(2).Value = Trim((DataGridView1.CurrentRow.Cells(0).Value.ToString))
                        D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(3).Value = Trim((DataGridView1.CurrentRow.Cells(1).Value.ToString))
                        ' Cells 6 to 10 of DataGridView1 map in order to code_g, code_k, code_m,
                        ' code_t and code_t2. Each value passes through Val and then CStr, so "12"
                        ' stays "12", an empty cell becomes "0" and "7a" becomes "7". The five
                        ' sub-account columns are written as the literal '0'. The name is compared
                        ' as an N'' Unicode literal with each quote doubled, so a'b goes in as
                        ' a''b. If no row matches both keys, the UPDATE changes nothing and the
                        ' code raises no error. The DataTable that FunQry returns is not used.
                        objDbfunctions.FunQry("UPDATE p_taahodat_estekhdam_hesab set code_g='" & CStr(Val((DataGridView1.CurrentRow.Cells(6).Value.ToString))) & "',code_k='" & CStr(Val((DataGridView1.CurrentRow.Cells(7).Value.ToString))) & "',code_m='" & CStr(Val((DataGridView1.CurrentRow.Cells(8).Value.ToString))) & "',code_t='" & CStr(Val((DataGridView1.CurrentRow.Cells(9).Value.ToString))) & "',code_t2='" & CStr(Val((DataGridView1.CurrentRow.Cells(10).Value.ToString))) & "',code_v1='0',code_v2='0',code_m1='0',code_m2='0',code_m3='0' where name_taahodat=N'" & Replace(Trim(D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX5.Text), "'", "''") & "' and code_estekhdam='" & CStr(Val(D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
                    Else
                        ' The two codes are joined with no separator, so a main code "101" and a
                        ' sub code "05" show as "10105". A reader cannot split that display value
                        ' back into its parts, which is why the numeric parts are stored in their
                        ' own columns.
                        D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) + Trim((DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        ' The name cell joins the main and sub-account names with " - ", for
                        ' example "Main - Sub". The TabItem12 branches instead copy a single name
                        ' from DataGridView3.
                        D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) + " - " + Trim((DataGridView2.CurrentRow.Cells(1).Value.ToString))
                        ' This path writes the same five main parts as the no-sub path. In
                        ' addition, cells 4 to 8 of DataGridView2's current row fill code_v1,
                        ' code_v2, code_m1, code_m2 and code_m3 in that order, each through Val
                        ' and CStr, so a blank sub cell is saved as '0'.
                        objDbfunctions.FunQry("UPDATE p_taahodat_estekhdam_hesab set code_g='" & CStr(Val((DataGridView1.CurrentRow.Cells(6).Value.ToString))) & "',code_k='" & CStr(Val((DataGridView1.CurrentRow.Cells(7).Value.ToString))) & "',code_m='" & CStr(Val((DataGridView1.CurrentRow.Cells(8).Value.ToString))) & "',code_t='" & CStr(Val((DataGridView1.CurrentRow.Cells(9).Value.ToString))) & "',code_t2='" & CStr(Val((DataGridView1.CurrentRow.Cells(10).Value.ToString))) & "',code_v1='" & CStr(Val((DataGridView2.CurrentRow.Cells(4).Value.ToString))) & "',code_v2='" & CStr(Val((DataGridView2.CurrentRow.Cells(5).Value.ToString))) & "',code_m1='" & CStr(Val((DataGridView2.CurrentRow.Cells(6).Value.ToString))) & "',code_m2='" & CStr(Val((DataGridView2.CurrentRow.Cells(7).Value.ToString))) & "',code_m3='" & CStr(Val((DataGridView2.CurrentRow.Cells(8).Value.ToString))) & "' where name_taahodat=N'" & Replace(Trim(D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX5.Text), "'", "''") & "' and code_estekhdam='" & CStr(Val(D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)

                    End If
                End If
                ' This branch mirrors the taahodat one above, but it works on
                ' D_Frm_Av_Marefi_Mazaya1 and writes table p_mazaya_estekhdam_hesab. The row key
                ' is name_mazaya, which is read from TextBoxX6 rather than TextBoxX5.
                If active_form = "Mazaya_Estekhdam" Then
                    If DataGridView2.Rows.Count < 1 Then
                        ' Cells 2 and 3 of the Mazaya form's current grid row receive the code and
                        ' the name. These are written before the UPDATE, so if the query throws,
                        ' the grid still shows the new account and the table keeps the old one.
                        D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' The key's name comes from TextBoxX6 and its code_estekhdam from Val of
                        ' cell 0 of the target's current row. A non-numeric cell 0 therefore
                        ' matches code_estekhdam '0'. An empty TextBoxX6 matches only rows whose
                        ' name_mazaya is empty.
                        objDbfunctions.FunQry("UPDATE p_mazaya_estekhdam_hesab set code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)) & "',code_v1='0',code_v2='0',code_m1='0',code_m2='0',code_m3='0' where name_mazaya=N'" & Replace(Trim(D_Frm_Av_Marefi_Mazaya1.TextBoxX6.Text), "'", "''") & "' and code_estekhdam='" & CStr(Val(D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
                    Else
                        ' The code and name are built the same way as in the taahodat branch: the
                        ' codes are joined directly and the names are joined with " - ".
                        D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                        D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) + " - " + Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' This UPDATE has the same column mapping as the taahodat sub path: cells
                        ' 6 to 10 of DataGridView1 give the main parts and cells 4 to 8 of
                        ' DataGridView2 give code_v1 to code_m3.
                        objDbfunctions.FunQry("UPDATE p_mazaya_estekhdam_hesab set code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)) & "',code_m1='" & CStr(Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)) & "',code_m2='" & CStr(Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)) & "',code_m3='" & CStr(Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)) & "' where name_mazaya=N'" & Replace(Trim(D_Frm_Av_Marefi_Mazaya1.TextBoxX6.Text), "'", "''") & "' and code_estekhdam='" & CStr(Val(D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)


                    End If
                End If
                ' Combobox_fensaro1 picks the table. Index 1 writes p_mazaya_estekhdam_hesab, 2
                ' writes p_kosorat_estekhdam_hesab and 3 writes p_taahodat_estekhdam_hesab. Any
                ' other index, including 0 or no selection, still fills cells 17 and 18 of the
                ' grid but saves nothing. The row key is the name in cell 0 of that grid's current
                ' row.
                If active_form = "Frm_KososoiyatAvamel" Then
                    ' Here the code and name go to cells 17 and 18 of
                    ' Frm_KososoiyatAvamel.DataGridView1's current row. Unlike the other branches,
                    ' the code_estekhdam key is te1.Text with only its quotes doubled. It is not
                    ' trimmed and not passed through Val, so " 12" is compared with its leading
                    ' space.
                    If DataGridView2.Rows.Count < 1 Then
                        ' These grid cells are written before the table index is checked. With
                        ' index 0, the screen shows the chosen account even though no UPDATE runs.
                        Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(17).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(18).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' Index 1 selects the mazaya table. The three index checks are separate
                        ' Ifs on the values 1, 2 and 3, so a single call runs at most one UPDATE.
                        If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 1 Then
                            ' The name key is cell 0 of Frm_KososoiyatAvamel.DataGridView1's
                            ' current row, trimmed and with its quotes doubled. The target row is
                            ' therefore the one the user had selected in that form, not a value
                            ' typed into a text box.
                            objDbfunctions.FunQry("UPDATE p_mazaya_estekhdam_hesab set code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)) & "',code_v1='0',code_v2='0',code_m1='0',code_m2='0',code_m3='0' where name_mazaya=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                        End If
                        If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 2 Then
                            ' Index 2 writes p_kosorat_estekhdam_hesab, keyed on name_kosorat. In
                            ' this no-sub path the sub-account columns are set to the literal '0'.
                            objDbfunctions.FunQry("UPDATE p_kosorat_estekhdam_hesab set code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)) & "',code_v1='0',code_v2='0',code_m1='0',code_m2='0',code_m3='0' where name_kosorat=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                        End If
                        If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 3 Then
                            ' Index 3 writes p_taahodat_estekhdam_hesab, keyed on name_taahodat.
                            ' It uses the same main-part mapping, cells 6 to 10 of DataGridView1.
                            objDbfunctions.FunQry("UPDATE p_taahodat_estekhdam_hesab set code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)) & "',code_v1='0',code_v2='0',code_m1='0',code_m2='0',code_m3='0' where name_taahodat=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                        End If
                    Else
                        ' In the sub path, cell 17 gets the joined code, for example "101" and
                        ' "05" give "10105", and cell 18 gets "main - sub".
                        Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(17).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                        Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(18).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) + " - " + Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' Each of the three UPDATEs in this path takes all five sub-account parts
                        ' from cells 4 to 8 of DataGridView2's current row. The table is again
                        ' chosen by Combobox_fensaro1.
                        If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 1 Then
                            objDbfunctions.FunQry("UPDATE p_mazaya_estekhdam_hesab set code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)) & "',code_m1='" & CStr(Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)) & "',code_m2='" & CStr(Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)) & "',code_m3='" & CStr(Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)) & "' where name_mazaya=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                        End If
                        ' Same as above for index 2 and table p_kosorat_estekhdam_hesab. The key
                        ' is built from the same two sources: the grid's cell 0 and te1.Text.
                        If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 2 Then
                            objDbfunctions.FunQry("UPDATE p_kosorat_estekhdam_hesab set code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)) & "',code_m1='" & CStr(Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)) & "',code_m2='" & CStr(Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)) & "',code_m3='" & CStr(Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)) & "' where name_kosorat=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                        End If
                        ' Same as above for index 3 and table p_taahodat_estekhdam_hesab.
                        If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 3 Then
                            objDbfunctions.FunQry("UPDATE p_taahodat_estekhdam_hesab set code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)) & "',code_m1='" & CStr(Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)) & "',code_m2='" & CStr(Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)) & "',code_m3='" & CStr(Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)) & "' where name_taahodat=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                        End If
                    End If
                End If

                ' This branch writes to D_Frm_Av_marefi_Kosorat1, saves to
                ' p_kosorat_estekhdam_hesab and keys on name_kosorat, read from that form's
                ' TextBoxX5. Otherwise it has the same shape as the taahodat branch.
                If active_form = "kosorat_Estekhdam" Then
                    If DataGridView2.Rows.Count < 1 Then
                        ' Cells 2 and 3 of the Kosorat form's current grid row get the trimmed
                        ' code and name of DataGridView1's current row.
                        D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' Main parts come from cells 6 to 10 of DataGridView1, and the sub-account
                        ' columns are written as '0'. code_estekhdam comes from Val of cell 0 of
                        ' the target's current row.
                        objDbfunctions.FunQry("UPDATE p_kosorat_estekhdam_hesab set code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)) & "',code_v1='0',code_v2='0',code_m1='0',code_m2='0',code_m3='0' where name_kosorat=N'" & Replace(Trim(D_Frm_Av_marefi_Kosorat1.TextBoxX5.Text), "'", "''") & "' and code_estekhdam='" & CStr(Val(D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
                    Else
                        ' In the sub path the code cell gets the two codes joined and the name
                        ' cell gets the names joined with " - ".
                        D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                        D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) + " - " + Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' Cells 4 to 8 of DataGridView2 fill code_v1 to code_m3. The main parts
                        ' are the same as in the no-sub path.
                        objDbfunctions.FunQry("UPDATE p_kosorat_estekhdam_hesab set code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)) & "',code_m1='" & CStr(Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)) & "',code_m2='" & CStr(Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)) & "',code_m3='" & CStr(Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)) & "' where name_kosorat=N'" & Replace(Trim(D_Frm_Av_marefi_Kosorat1.TextBoxX5.Text), "'", "''") & "' and code_estekhdam='" & CStr(Val(D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
                    End If


                End If
                '**************************************************************
                If active_form = "B_Frm_sazeman" Then
                    ' No query runs for this target. The values only fill two text boxes and seven
                    ' integer fields on B_Frm_sazeman. Only code_v1 and code_v2 exist here as
                    ' sub-account fields, so cells 6 to 8 of DataGridView2 are never read.
                    If DataGridView2.Rows.Count < 1 Then
                        ' TextboxX3 receives the code and TextBoxX2 the name of the main account.
                        B_Frm_sazeman.TextboxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        B_Frm_sazeman.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' Both sub fields are reset to 0. Otherwise a sub-account picked on an
                        ' earlier call would stay in the form's fields next to a new main account.
                        B_Frm_sazeman.code_v1 = 0
                        B_Frm_sazeman.code_v2 = 0
                    Else
                        ' In the sub path TextboxX3 gets the joined code, for example "10105".
                        B_Frm_sazeman.TextboxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                        ' TextBoxX2 gets only the sub-account's name, not "main - sub" as in the
                        ' D_Frm targets.
                        B_Frm_sazeman.TextBoxX2.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' CInt(Val(...)) rounds halves to the nearest even number, so "2.5" gives
                        ' 2 and "3.5" gives 4. A value beyond the Int32 range, such as
                        ' "3000000000", throws OverflowException. That is caught by the outer
                        ' Catch after the two text boxes have already changed.
                        B_Frm_sazeman.code_v1 = CInt(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                        B_Frm_sazeman.code_v2 = CInt(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString))

                    End If
                    ' The main parts are assigned after the If/Else, so both paths set them. Cells
                    ' 6 to 10 of DataGridView1 map to code_g, code_k, code_m, code_t and code_t2.
                    B_Frm_sazeman.code_g = CInt(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                    B_Frm_sazeman.code_k = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    B_Frm_sazeman.code_m = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    B_Frm_sazeman.code_t = CInt(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                    B_Frm_sazeman.code_t2 = CInt(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                End If
                '*******************************
                If active_form = "D_Frm_Av_Marefi_Mazaya" Then
                    ' This branch targets the same form object as Mazaya_Estekhdam,
                    ' D_Frm_Av_Marefi_Mazaya1. Instead of its grid and the database, it fills
                    ' TextBoxX3, TextBoxX2 and ten integer fields. No query runs here.
                    If DataGridView2.Rows.Count < 1 Then
                        ' TextBoxX3 gets the code and TextBoxX2 the name.
                        D_Frm_Av_Marefi_Mazaya1.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        D_Frm_Av_Marefi_Mazaya1.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' All five sub-account fields are zeroed, from code_v1 through code_m3.
                        ' None of them keeps a value from an earlier pick.
                        D_Frm_Av_Marefi_Mazaya1.code_v1 = 0
                        D_Frm_Av_Marefi_Mazaya1.code_v2 = 0
                        D_Frm_Av_Marefi_Mazaya1.code_m1 = 0
                        D_Frm_Av_Marefi_Mazaya1.code_m2 = 0
                        D_Frm_Av_Marefi_Mazaya1.code_m3 = 0
                    Else
                        ' The joined code for the sub path, for example "101" and "05" give
                        ' "10105".
                        D_Frm_Av_Marefi_Mazaya1.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                        ' The name joins the main and sub names with " - ".
                        D_Frm_Av_Marefi_Mazaya1.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) & " - " & Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' Cells 4 to 8 of DataGridView2's current row fill code_v1, code_v2,
                        ' code_m1, code_m2 and code_m3 in order. Any of them can throw on Int32
                        ' overflow.
                        D_Frm_Av_Marefi_Mazaya1.code_v1 = CInt(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                        D_Frm_Av_Marefi_Mazaya1.code_v2 = CInt(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                        D_Frm_Av_Marefi_Mazaya1.code_m1 = CInt(Val(DataGridView2.CurrentRow.Cells(6).Value.ToString))
                        D_Frm_Av_Marefi_Mazaya1.code_m2 = CInt(Val(DataGridView2.CurrentRow.Cells(7).Value.ToString))
                        D_Frm_Av_Marefi_Mazaya1.code_m3 = CInt(Val(DataGridView2.CurrentRow.Cells(8).Value.ToString))

                    End If
                    ' The main parts come from cells 6 to 10 of DataGridView1. They are set after
                    ' either path, so a failure in the Else stops them from being written.
                    D_Frm_Av_Marefi_Mazaya1.code_g = CInt(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                    D_Frm_Av_Marefi_Mazaya1.code_k = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    D_Frm_Av_Marefi_Mazaya1.code_m = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    D_Frm_Av_Marefi_Mazaya1.code_t = CInt(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                    D_Frm_Av_Marefi_Mazaya1.code_t2 = CInt(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                End If
                '*********************************************
                If active_form = "D_Frm_Av_moarefi_kosorat" Then
                    ' The active_form string here is "D_Frm_Av_moarefi_kosorat", spelled
                    ' differently from the form object D_Frm_Av_marefi_Kosorat1 it writes. The
                    ' caller must set exactly this string or no branch matches and the window
                    ' closes with nothing written.
                    If DataGridView2.Rows.Count < 1 Then
                        ' TextBoxX3 and TextBoxX2 get the main account's code and name.
                        D_Frm_Av_marefi_Kosorat1.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        D_Frm_Av_marefi_Kosorat1.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' All five sub-account fields of the Kosorat form are reset to 0.
                        D_Frm_Av_marefi_Kosorat1.code_v1 = 0
                        D_Frm_Av_marefi_Kosorat1.code_v2 = 0
                        D_Frm_Av_marefi_Kosorat1.code_m1 = 0
                        D_Frm_Av_marefi_Kosorat1.code_m2 = 0
                        D_Frm_Av_marefi_Kosorat1.code_m3 = 0
                    Else
                        ' The codes are joined directly and the names joined with " - ", as in the
                        ' Mazaya branch.
                        D_Frm_Av_marefi_Kosorat1.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                        D_Frm_Av_marefi_Kosorat1.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) & " - " & Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' Cells 4 to 8 of DataGridView2 give code_v1 through code_m3.
                        D_Frm_Av_marefi_Kosorat1.code_v1 = CInt(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                        D_Frm_Av_marefi_Kosorat1.code_v2 = CInt(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                        D_Frm_Av_marefi_Kosorat1.code_m1 = CInt(Val(DataGridView2.CurrentRow.Cells(6).Value.ToString))
                        D_Frm_Av_marefi_Kosorat1.code_m2 = CInt(Val(DataGridView2.CurrentRow.Cells(7).Value.ToString))
                        D_Frm_Av_marefi_Kosorat1.code_m3 = CInt(Val(DataGridView2.CurrentRow.Cells(8).Value.ToString))

                    End If
                    ' The main parts come from cells 6 to 10 of DataGridView1, the same mapping as
                    ' in the other field-filling branches.
                    D_Frm_Av_marefi_Kosorat1.code_g = CInt(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                    D_Frm_Av_marefi_Kosorat1.code_k = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    D_Frm_Av_marefi_Kosorat1.code_m = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    D_Frm_Av_marefi_Kosorat1.code_t = CInt(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                    D_Frm_Av_marefi_Kosorat1.code_t2 = CInt(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                End If
                '*****************************
                If active_form = "D_Frm_Av_marefi_Taahodat_karfarma" Then
                    ' The target object is D_Frm_Av_marefi_Taahodat_karfarma11, the same form the
                    ' taahodat_Estekhdam branch writes. This branch fills its text boxes and
                    ' fields instead of its grid and database.
                    If DataGridView2.Rows.Count < 1 Then
                        ' The main account's code goes to TextBoxX3 and its name to TextBoxX2.
                        D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' All five sub-account fields are cleared to 0.
                        D_Frm_Av_marefi_Taahodat_karfarma11.code_v1 = 0
                        D_Frm_Av_marefi_Taahodat_karfarma11.code_v2 = 0
                        D_Frm_Av_marefi_Taahodat_karfarma11.code_m1 = 0
                        D_Frm_Av_marefi_Taahodat_karfarma11.code_m2 = 0
                        D_Frm_Av_marefi_Taahodat_karfarma11.code_m3 = 0
                    Else
                        ' The joined code and the "main - sub" name for the sub path.
                        D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                        D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) & " - " & Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' Cells 4 to 8 of DataGridView2 fill the five sub-account fields.
                        D_Frm_Av_marefi_Taahodat_karfarma11.code_v1 = CInt(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                        D_Frm_Av_marefi_Taahodat_karfarma11.code_v2 = CInt(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                        D_Frm_Av_marefi_Taahodat_karfarma11.code_m1 = CInt(Val(DataGridView2.CurrentRow.Cells(6).Value.ToString))
                        D_Frm_Av_marefi_Taahodat_karfarma11.code_m2 = CInt(Val(DataGridView2.CurrentRow.Cells(7).Value.ToString))
                        D_Frm_Av_marefi_Taahodat_karfarma11.code_m3 = CInt(Val(DataGridView2.CurrentRow.Cells(8).Value.ToString))

                    End If
                    ' The main parts come from cells 6 to 10 of DataGridView1.
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_g = CInt(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_k = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_m = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_t = CInt(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_t2 = CInt(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                End If

                '****************
                If active_form = "C_Frm_Ep_hesab_hp" Then
                    ' This branch writes C_Frm_Ep_hesab's t1 and t2 and its fields ending in hp.
                    ' Like B_Frm_sazeman, it keeps only two sub-account parts, so cells 6 to 8 of
                    ' DataGridView2 are not read.
                    If DataGridView2.Rows.Count < 1 Then
                        ' t1 receives the code and t2 the name of the main account.
                        C_Frm_Ep_hesab.t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        C_Frm_Ep_hesab.t2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' The two sub parts are cleared so that an earlier sub-account pick does
                        ' not remain.
                        C_Frm_Ep_hesab.code_v1hp = 0
                        C_Frm_Ep_hesab.code_v2hp = 0
                    Else
                        ' t1 gets the joined code, for example "10105".
                        C_Frm_Ep_hesab.t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                        ' t2 holds only the sub-account's name in this path.
                        C_Frm_Ep_hesab.t2.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' code_v1hp comes from cell 4 and code_v2hp from cell 5 of DataGridView2.
                        C_Frm_Ep_hesab.code_v1hp = CInt(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                        C_Frm_Ep_hesab.code_v2hp = CInt(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                    End If
                    ' The main parts come from cells 6 to 10 of DataGridView1 and are written to
                    ' code_ghp, code_khp, code_mhp, code_thp and code_t2hp.
                    C_Frm_Ep_hesab.code_ghp = CInt(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                    C_Frm_Ep_hesab.code_khp = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    C_Frm_Ep_hesab.code_mhp = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    C_Frm_Ep_hesab.code_thp = CInt(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                    C_Frm_Ep_hesab.code_t2hp = CInt(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                End If
                '*******************
                If active_form = "C_Frm_Ep_hesab_vam1" Then
                    ' This branch targets D_Frm_Av_Vam_Fardi and its fields ending in 1. Code and
                    ' name share the single text box t9, joined by " _ " with spaces, for example
                    ' "101 _ name".
                    If DataGridView2.Rows.Count < 1 Then
                        D_Frm_Av_Vam_Fardi.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & " _ " & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' All five sub-account fields ending in 1 are zeroed.
                        D_Frm_Av_Vam_Fardi.gv1 = 0
                        D_Frm_Av_Vam_Fardi.zv1 = 0
                        D_Frm_Av_Vam_Fardi.m11 = 0
                        D_Frm_Av_Vam_Fardi.m21 = 0
                        D_Frm_Av_Vam_Fardi.m31 = 0
                    Else
                        ' In the sub path t9 gets the joined code followed by " _ " and the
                        ' sub-account's name, for example "10105 _ subname". The main account's
                        ' name is not included.
                        D_Frm_Av_Vam_Fardi.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " _ " & Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' Cells 4 to 8 of DataGridView2 map to gv1, zv1, m11, m21 and m31 in that
                        ' order.
                        D_Frm_Av_Vam_Fardi.gv1 = CInt(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                        D_Frm_Av_Vam_Fardi.zv1 = CInt(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                        D_Frm_Av_Vam_Fardi.m11 = CInt(Val(DataGridView2.CurrentRow.Cells(6).Value.ToString))
                        D_Frm_Av_Vam_Fardi.m21 = CInt(Val(DataGridView2.CurrentRow.Cells(7).Value.ToString))
                        D_Frm_Av_Vam_Fardi.m31 = CInt(Val(DataGridView2.CurrentRow.Cells(8).Value.ToString))
                    End If
                    ' Cells 6 to 10 of DataGridView1 map to g1, k1, m1, t11 and t21.
                    D_Frm_Av_Vam_Fardi.g1 = CInt(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                    D_Frm_Av_Vam_Fardi.k1 = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    D_Frm_Av_Vam_Fardi.m1 = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    D_Frm_Av_Vam_Fardi.t11 = CInt(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                    D_Frm_Av_Vam_Fardi.t21 = CInt(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                End If
                '*****************
                If active_form = "C_Frm_Ep_hesab_vam2" Then
                    ' Same as vam1, but it writes t10 and the fields ending in 2.
                    If DataGridView2.Rows.Count < 1 Then
                        D_Frm_Av_Vam_Fardi.t10.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & " _ " & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' The five sub-account fields ending in 2 are zeroed.
                        D_Frm_Av_Vam_Fardi.gv2 = 0
                        D_Frm_Av_Vam_Fardi.zv2 = 0
                        D_Frm_Av_Vam_Fardi.m12 = 0
                        D_Frm_Av_Vam_Fardi.m22 = 0
                        D_Frm_Av_Vam_Fardi.m32 = 0
                    Else
                        ' t10 gets the joined code, " _ ", and the sub-account's name.
                        D_Frm_Av_Vam_Fardi.t10.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " _ " & Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' Cells 4 to 8 of DataGridView2 map to gv2, zv2, m12, m22 and m32.
                        D_Frm_Av_Vam_Fardi.gv2 = CInt(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                        D_Frm_Av_Vam_Fardi.zv2 = CInt(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                        D_Frm_Av_Vam_Fardi.m12 = CInt(Val(DataGridView2.CurrentRow.Cells(6).Value.ToString))
                        D_Frm_Av_Vam_Fardi.m22 = CInt(Val(DataGridView2.CurrentRow.Cells(7).Value.ToString))
                        D_Frm_Av_Vam_Fardi.m32 = CInt(Val(DataGridView2.CurrentRow.Cells(8).Value.ToString))
                    End If
                    ' Cells 6 to 10 of DataGridView1 map to g2, k2, m2, t12 and t22.
                    D_Frm_Av_Vam_Fardi.g2 = CInt(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                    D_Frm_Av_Vam_Fardi.k2 = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    D_Frm_Av_Vam_Fardi.m2 = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    D_Frm_Av_Vam_Fardi.t12 = CInt(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                    D_Frm_Av_Vam_Fardi.t22 = CInt(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))

                    ' Only the vam2 target runs this step. VB's And evaluates both operands, so
                    ' control_shomare_chek is read even when C2.SelectedIndex is not 0. When both
                    ' tests hold, tt11 gets the result of max_sh_chek() as a string.
                    If D_Frm_Av_Vam_Fardi.C2.SelectedIndex = 0 And D_Frm_Av_Vam_Fardi.control_shomare_chek = True Then
                        D_Frm_Av_Vam_Fardi.tt11.Text = CStr(D_Frm_Av_Vam_Fardi.max_sh_chek())
                        ' tt12 gets the value MiladiToShamsi.tabdil returns when passed the year,
                        ' month and day of dRemoteDate.
                        D_Frm_Av_Vam_Fardi.tt12.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)


                    End If

                End If

                '**********************************************************
                If active_form = "C_Frm_Ep_hesab_hpR" Then
                    ' Writes into the current row of C_Frm_Ep_hesab.DataGridView1. Cell 1 holds
                    ' "code_name" joined by "_" with no spaces. Cells 2 to 6 hold the main parts
                    ' and cells 7 to 11 the sub-account parts. These cells get the Double from Val
                    ' without CInt, so this branch has no Int32 overflow. In the no-sub path
                    ' code_v1hp, code_v2hp and cells 7 to 11 are all zeroed.
                    If DataGridView2.Rows.Count < 1 Then
                        ' This write replaces cell 1 of the current row, so the current row of
                        ' C_Frm_Ep_hesab.DataGridView1 must already be the one meant to receive
                        ' the account.
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "_" & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' These zeros are Integer literals, while the Else path stores the Double
                        ' that Val returns. The same cells can therefore hold values of different
                        ' .NET types depending on whether a sub-account was chosen.
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(7).Value = 0
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(8).Value = 0
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(9).Value = 0
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(10).Value = 0
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(11).Value = 0
                        C_Frm_Ep_hesab.code_v1hp = 0
                        C_Frm_Ep_hesab.code_v2hp = 0
                    Else
                        ' In the sub path the name part is only the sub-account's name, for
                        ' example "10105_subname".
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) & "_" & Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)

                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(7).Value = Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(8).Value = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(9).Value = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(10).Value = Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(11).Value = Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)

                    End If
                    ' Cells 6 to 10 of DataGridView1 are written as Doubles into cells 2 to 6, and
                    ' this happens in both paths.
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(2).Value = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(3).Value = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(4).Value = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(5).Value = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(6).Value = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                End If
                '***********************
                If active_form = "C_Frm_Ep_hesab_hpTRM" Then
                    ' This branch works the same way as hpR, but on C_Frm_Ep_hesab.DataGridView3.
                    ' Afterwards it also moves focus to that grid.
                    If DataGridView2.Rows.Count < 1 Then
                        ' Cell 1 gets "code_name". Cells 7 to 11 and the two hp fields are zeroed
                        ' below.
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "_" & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(7).Value = 0
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(8).Value = 0
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(9).Value = 0
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(10).Value = 0
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(11).Value = 0
                        C_Frm_Ep_hesab.code_v1hp = 0
                        C_Frm_Ep_hesab.code_v2hp = 0
                    Else
                        ' In the sub path cell 1 gets the joined code, "_" and the sub-account's
                        ' name.
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) & "_" & Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)

                        ' Cells 4 to 8 of DataGridView2 are copied as Doubles into cells 7 to 11.
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(7).Value = Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(8).Value = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(9).Value = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(10).Value = Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(11).Value = Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)

                    End If
                    ' The main parts go into cells 2 to 6, the same mapping as for hpR.
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(2).Value = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(3).Value = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(4).Value = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(5).Value = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(6).Value = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                    ' The empty Catch discards any failure while moving focus or setting Row and
                    ' CurrentColumn. Such a failure never reaches the outer Catch, so the cell
                    ' writes stay and the window still closes.
                    Try
                        C_Frm_Ep_hesab.DataGridView3.Focus()
                        C_Frm_Ep_hesab.DataGridView3.Row = -2
                        C_Frm_Ep_hesab.DataGridView3.CurrentColumn = C_Frm_Ep_hesab.DataGridView3.RootTable.Columns(0)
                    Catch ex As Exception

                    End Try
                End If
                '*****************
                If active_form = "C_Frm_Ep_hesab_hpRM" Then
                    ' This branch works the same way as hpTRM, but on
                    ' C_Frm_Ep_hesab.DataGridView2.
                    If DataGridView2.Rows.Count < 1 Then
                        ' Cell 1 gets "code_name"; the sub cells and the hp fields are cleared
                        ' below.
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "_" & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(7).Value = 0
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(8).Value = 0
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(9).Value = 0
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(10).Value = 0
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(11).Value = 0
                        C_Frm_Ep_hesab.code_v1hp = 0
                        C_Frm_Ep_hesab.code_v2hp = 0
                    Else
                        ' In the sub path cell 1 gets the joined code, "_" and the sub-account's
                        ' name.
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) & "_" & Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)

                        ' Cells 4 to 8 of DataGridView2 are copied as Doubles into cells 7 to 11.
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(7).Value = Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(8).Value = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(9).Value = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(10).Value = Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)
                        C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(11).Value = Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)

                    End If
                    ' The main parts go into cells 2 to 6 of the current row of DataGridView2.
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(2).Value = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(3).Value = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(4).Value = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(5).Value = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(6).Value = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                    ' As in hpTRM, focus and position errors are swallowed here so that the window
                    ' can still close.
                    Try
                        C_Frm_Ep_hesab.DataGridView2.Focus()
                        C_Frm_Ep_hesab.DataGridView2.Row = -2
                        C_Frm_Ep_hesab.DataGridView2.CurrentColumn = C_Frm_Ep_hesab.DataGridView2.RootTable.Columns(0)
                    Catch ex As Exception

                    End Try
                End If
                '**********

                If active_form = "C_Frm_Ep_hesab_alalhasabh" Then
                    ' This branch fills t5 and t6 and the fields ending in alalhasabh on
                    ' C_Frm_Ep_hesab. It keeps only two sub-account parts.
                    If DataGridView2.Rows.Count < 1 Then
                        ' t5 receives the code and t6 the name of the main account.
                        C_Frm_Ep_hesab.t5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        C_Frm_Ep_hesab.t6.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        ' The two sub parts are reset to 0.
                        C_Frm_Ep_hesab.code_v1alalhasabh = 0
                        C_Frm_Ep_hesab.code_v2alalhasabh = 0
                    Else
                        ' t5 gets the joined code, for example "10105".
                        C_Frm_Ep_hesab.t5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                        ' As with t2 in the hp branch, t6 holds only the sub-account's name.
                        C_Frm_Ep_hesab.t6.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                        ' code_v1alalhasabh comes from cell 4 and code_v2alalhasabh from cell 5 of
                        ' DataGridView2.
                        C_Frm_Ep_hesab.code_v1alalhasabh = CInt(Val(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                        C_Frm_Ep_hesab.code_v2alalhasabh = CInt(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString))

                    End If
                    ' The main parts come from cells 6 to 10 of DataGridView1.
                    C_Frm_Ep_hesab.code_galalhasabh = CInt(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                    C_Frm_Ep_hesab.code_kalalhasabh = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    C_Frm_Ep_hesab.code_malalhasabh = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    C_Frm_Ep_hesab.code_talalhasabh = CInt(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                    C_Frm_Ep_hesab.code_t2alalhasabh = CInt(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                End If

            End If

            'walghzar
            If TabControl1.SelectedTab.Name = "TabItem12" Then
                ' Under this tab one grid holds the whole account path, and its codes sit in even
                ' columns in reverse order: 14 is code_g, 12 code_k, 10 code_m, 8 code_t, 6
                ' code_t2, 4 code_v1 and 2 code_v2. Every branch below reads these fixed indexes,
                ' so adding or moving a column in DataGridView3 shifts them all. Frm_KososoiyatAvamel
                ' is handled as under TabItem7, with the table chosen by Combobox_fensaro1.
                If active_form = "taahodat_Estekhdam" Then
                    ' Nothing under this tab checks row counts, so DataGridView3 must have a
                    ' current row. Cells 0 and 1 give the code and the name as shown, with nothing
                    ' joined to them.
                    D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    ' The name cell of the Taahodat form's current grid row gets the trimmed name.
                    D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    ' The grid holds parts only up to code_v2, so code_m1, code_m2 and code_m3
                    ' are written as zero, as in the TabItem7 no-sub path.
                    objDbfunctions.FunQry("UPDATE p_taahodat_estekhdam_hesab set code_g='" & CStr(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)) & "',code_m1='0',code_m2='0',code_m3='0' where name_taahodat=N'" & Replace(Trim(D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX5.Text), "'", "''") & "' and code_estekhdam='" & CStr(Val(D_Frm_Av_marefi_Taahodat_karfarma11.DataGridView3.CurrentRow.Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)

                End If
                ' *****************
                If active_form = "Mazaya_Estekhdam" Then
                    ' Cells 2 and 3 of the Mazaya form's current grid row get the code and the
                    ' name from DataGridView3.
                    D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    ' This UPDATE uses the reversed even-column mapping into
                    ' p_mazaya_estekhdam_hesab, with the key from TextBoxX6 as under TabItem7.
                    ' code_m1 to code_m3 are written as '0'.
                    objDbfunctions.FunQry("UPDATE p_mazaya_estekhdam_hesab set code_g='" & CStr(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)) & "',code_m1='0',code_m2='0',code_m3='0' where name_mazaya=N'" & Replace(Trim(D_Frm_Av_Marefi_Mazaya1.TextBoxX6.Text), "'", "''") & "' and code_estekhdam='" & CStr(Val(D_Frm_Av_Marefi_Mazaya1.DataGridView3.CurrentRow.Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)

                End If
                '**************************************************
                If active_form = "kosorat_Estekhdam" Then
                    ' Cells 2 and 3 of the Kosorat form's current grid row get the code and the
                    ' name.
                    D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(2).Value = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(3).Value = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    ' This UPDATE writes to p_kosorat_estekhdam_hesab, with name_kosorat from
                    ' TextBoxX5 and code_estekhdam from Val of the target row's cell 0.
                    objDbfunctions.FunQry("UPDATE p_kosorat_estekhdam_hesab set code_g='" & CStr(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)) & "',code_m1='0',code_m2='0',code_m3='0' where name_kosorat=N'" & Replace(Trim(D_Frm_Av_marefi_Kosorat1.TextBoxX5.Text), "'", "''") & "' and code_estekhdam='" & CStr(Val(D_Frm_Av_marefi_Kosorat1.DataGridView3.CurrentRow.Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
                End If
                '***********************
                If active_form = "Frm_KososoiyatAvamel" Then
                    ' Cells 17 and 18 of Frm_KososoiyatAvamel.DataGridView1 get the code and the
                    ' name before the table is chosen, so index 0 changes only the screen.
                    Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(17).Value = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(18).Value = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    ' Index 1 selects mazaya, 2 kosorat and 3 taahodat. The key comes from the
                    ' grid's cell 0 and from te1.Text, which is not trimmed.
                    If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 1 Then
                        objDbfunctions.FunQry("UPDATE p_mazaya_estekhdam_hesab set code_g='" & CStr(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)) & "',code_m1='0',code_m2='0',code_m3='0' where name_mazaya=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                    End If
                    ' With index 2, the UPDATE of p_kosorat_estekhdam_hesab takes code_v1 from
                    ' cell 4 and code_v2 from cell 2.
                    If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 2 Then
                        objDbfunctions.FunQry("UPDATE p_kosorat_estekhdam_hesab set code_g='" & CStr(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)) & "',code_m1='0',code_m2='0',code_m3='0' where name_kosorat=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                    End If
                    ' With index 3, p_taahodat_estekhdam_hesab gets the same seven parts and zero
                    ' for the three m columns.
                    If Frm_KososoiyatAvamel.Combobox_fensaro1.SelectedIndex = 3 Then
                        objDbfunctions.FunQry("UPDATE p_taahodat_estekhdam_hesab set code_g='" & CStr(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)) & "',code_k='" & CStr(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)) & "',code_m='" & CStr(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString)) & "',code_t='" & CStr(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)) & "',code_t2='" & CStr(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString)) & "',code_v1='" & CStr(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)) & "',code_v2='" & CStr(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)) & "',code_m1='0',code_m2='0',code_m3='0' where name_taahodat=N'" & Replace(Trim(Frm_KososoiyatAvamel.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam='" & Replace(Frm_KososoiyatAvamel.te1.Text, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                    End If
                End If
                '***********************
                If active_form = "B_Frm_sazeman" Then
                    ' For example, a row with cells 14, 12, 10, 8, 6, 4 and 2 holding 1 to 7 gives
                    ' code_g 1, code_k 2, code_m 3, code_t 4, code_t2 5, code_v1 6 and code_v2 7.
                    B_Frm_sazeman.TextboxX3.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    ' TextBoxX2 gets the row's name as shown in cell 1.
                    B_Frm_sazeman.TextBoxX2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    ' code_v1 is read from cell 4 and code_v2 from cell 2, so the lower index
                    ' holds the deeper part.
                    B_Frm_sazeman.code_v1 = CInt(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                    B_Frm_sazeman.code_v2 = CInt(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString))
                    B_Frm_sazeman.code_g = CInt(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString))
                    B_Frm_sazeman.code_k = CInt(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString))
                    B_Frm_sazeman.code_m = CInt(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                    B_Frm_sazeman.code_t = CInt(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                    B_Frm_sazeman.code_t2 = CInt(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString))
                End If
                '*************************
                If active_form = "D_Frm_Av_Marefi_Mazaya" Then
                    ' The grid holds parts only up to code_v2, so code_m1, code_m2 and code_m3 of
                    ' this form are set to 0.
                    D_Frm_Av_Marefi_Mazaya1.TextBoxX3.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    ' TextBoxX2 gets cell 1's name. No " - " join happens under this tab.
                    D_Frm_Av_Marefi_Mazaya1.TextBoxX2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    ' code_v1 comes from cell 4 and code_v2 from cell 2. A value outside the Int32
                    ' range throws OverflowException, which is caught by the outer Catch.
                    D_Frm_Av_Marefi_Mazaya1.code_v1 = CInt(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                    D_Frm_Av_Marefi_Mazaya1.code_v2 = CInt(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString))
                    D_Frm_Av_Marefi_Mazaya1.code_m1 = 0
                    D_Frm_Av_Marefi_Mazaya1.code_m2 = 0
                    D_Frm_Av_Marefi_Mazaya1.code_m3 = 0
                    D_Frm_Av_Marefi_Mazaya1.code_g = CInt(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString))
                    D_Frm_Av_Marefi_Mazaya1.code_k = CInt(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString))
                    D_Frm_Av_Marefi_Mazaya1.code_m = CInt(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                    D_Frm_Av_Marefi_Mazaya1.code_t = CInt(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                    D_Frm_Av_Marefi_Mazaya1.code_t2 = CInt(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString))

                End If
                '****************************************************
                If active_form = "D_Frm_Av_moarefi_kosorat" Then
                    ' The Kosorat form gets the code and name in TextBoxX3 and TextBoxX2 and the
                    ' seven parts below. Its three m fields are set to zero.
                    D_Frm_Av_marefi_Kosorat1.TextBoxX3.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    D_Frm_Av_marefi_Kosorat1.TextBoxX2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    D_Frm_Av_marefi_Kosorat1.code_v1 = CInt(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                    D_Frm_Av_marefi_Kosorat1.code_v2 = CInt(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString))
                    D_Frm_Av_marefi_Kosorat1.code_m1 = 0
                    D_Frm_Av_marefi_Kosorat1.code_m2 = 0
                    D_Frm_Av_marefi_Kosorat1.code_m3 = 0
                    D_Frm_Av_marefi_Kosorat1.code_g = CInt(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString))
                    D_Frm_Av_marefi_Kosorat1.code_k = CInt(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString))
                    D_Frm_Av_marefi_Kosorat1.code_m = CInt(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                    D_Frm_Av_marefi_Kosorat1.code_t = CInt(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                    D_Frm_Av_marefi_Kosorat1.code_t2 = CInt(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString))
                End If
                '*****************************
                If active_form = "D_Frm_Av_marefi_Taahodat_karfarma" Then
                    ' The Taahodat form is filled the same way: the code, the name and seven parts
                    ' from the reversed columns, with its m fields cleared.
                    D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX3.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_v1 = CInt(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_v2 = CInt(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString))
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_m1 = 0
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_m2 = 0
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_m3 = 0
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_g = CInt(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString))
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_k = CInt(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString))
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_m = CInt(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_t = CInt(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                    D_Frm_Av_marefi_Taahodat_karfarma11.code_t2 = CInt(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString))
                End If
                '*******************************************
                If active_form = "C_Frm_Ep_hesab_hpR" Then
                    ' Only cells 7 and 8 get sub-account parts under this tab. Cells 9, 10 and 11
                    ' are set to 0.
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "_" & Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    ' Cell 7 gets the Double from grid cell 4 and cell 8 the Double from cell 2.
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(7).Value = Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(8).Value = Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(9).Value = 0
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(10).Value = 0
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(11).Value = 0
                    ' Cells 14, 12, 10, 8 and 6 go to cells 2 to 6 as Doubles, so this branch has
                    ' no Int32 overflow.
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(2).Value = Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(3).Value = Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(4).Value = Val(DataGridView3.CurrentRow.Cells(10).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(5).Value = Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView1.CurrentRow.Cells(6).Value = Val(DataGridView3.CurrentRow.Cells(6).Value.ToString)
                End If

                '**************************
                If active_form = "C_Frm_Ep_hesab_hpTRM" Then
                    ' This branch has the same cell layout as hpR, written into
                    ' C_Frm_Ep_hesab.DataGridView3, with cells 9 to 11 set to 0.
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(1).Value = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "_" & Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(7).Value = Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(8).Value = Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(9).Value = 0
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(10).Value = 0
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(11).Value = 0
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(2).Value = Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(3).Value = Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(4).Value = Val(DataGridView3.CurrentRow.Cells(10).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(5).Value = Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView3.CurrentRow.Cells(6).Value = Val(DataGridView3.CurrentRow.Cells(6).Value.ToString)
                    ' Any failure while moving focus is swallowed here, as under TabItem7.
                    Try
                        C_Frm_Ep_hesab.DataGridView3.Focus()
                        C_Frm_Ep_hesab.DataGridView3.Row = -2
                        C_Frm_Ep_hesab.DataGridView3.CurrentColumn = C_Frm_Ep_hesab.DataGridView3.RootTable.Columns(0)
                    Catch ex As Exception

                    End Try
                End If
                '**************************
                If active_form = "C_Frm_Ep_hesab_hpRM" Then
                    ' This branch has the same layout again, this time on
                    ' C_Frm_Ep_hesab.DataGridView2.
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(1).Value = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "_" & Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(7).Value = Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(8).Value = Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(9).Value = 0
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(10).Value = 0
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(11).Value = 0
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(2).Value = Val(DataGridView3.CurrentRow.Cells(14).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(3).Value = Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(4).Value = Val(DataGridView3.CurrentRow.Cells(10).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(5).Value = Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)
                    C_Frm_Ep_hesab.DataGridView2.CurrentRow.Cells(6).Value = Val(DataGridView3.CurrentRow.Cells(6).Value.ToString)
                    ' Focus failures on DataGridView2 are ignored, so Close is still reached.
                    Try
                        C_Frm_Ep_hesab.DataGridView2.Focus()
                        C_Frm_Ep_hesab.DataGridView2.Row = -2
                        C_Frm_Ep_hesab.DataGridView2.CurrentColumn = C_Frm_Ep_hesab.DataGridView2.RootTable.Columns(0)
                    Catch ex As Exception

                    End Try
                End If
                '*****************************
                If active_form = "C_Frm_Ep_hesab_hp" Then
                    ' Unlike the sub path under TabItem7, t2 gets the row's own name.
                    C_Frm_Ep_hesab.t1.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    C_Frm_Ep_hesab.t2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    ' code_v1hp comes from cell 4 and code_v2hp from cell 2.
                    C_Frm_Ep_hesab.code_v1hp = CInt(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                    C_Frm_Ep_hesab.code_v2hp = CInt(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString))

                    ' Cells 14 to 6, stepping down by 2, fill code_ghp through code_t2hp.
                    C_Frm_Ep_hesab.code_ghp = CInt(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString))
                    C_Frm_Ep_hesab.code_khp = CInt(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString))
                    C_Frm_Ep_hesab.code_mhp = CInt(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                    C_Frm_Ep_hesab.code_thp = CInt(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                    C_Frm_Ep_hesab.code_t2hp = CInt(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString))
                End If
                '**********************
                If active_form = "C_Frm_Ep_hesab_vam1" Then
                    ' Only gv1 and zv1 of the sub-account parts come from the grid. m11, m21 and m31
                    ' are set to 0.
                    D_Frm_Av_Vam_Fardi.t9.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & " _ " & Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    ' gv1 comes from cell 4 and zv1 from cell 2.
                    D_Frm_Av_Vam_Fardi.gv1 = CInt(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                    D_Frm_Av_Vam_Fardi.zv1 = CInt(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString))
                    D_Frm_Av_Vam_Fardi.m11 = 0
                    D_Frm_Av_Vam_Fardi.m21 = 0
                    D_Frm_Av_Vam_Fardi.m31 = 0
                    ' Cells 14, 12, 10, 8 and 6 map to g1, k1, m1, t11 and t21.
                    D_Frm_Av_Vam_Fardi.g1 = CInt(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString))
                    D_Frm_Av_Vam_Fardi.k1 = CInt(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString))
                    D_Frm_Av_Vam_Fardi.m1 = CInt(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                    D_Frm_Av_Vam_Fardi.t11 = CInt(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                    D_Frm_Av_Vam_Fardi.t21 = CInt(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString))

                End If
                '*******************************************
                If active_form = "C_Frm_Ep_hesab_vam2" Then
                    ' As in the vam1 branch above, m12, m22 and m32 are set to 0.
                    D_Frm_Av_Vam_Fardi.t10.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & " _ " & Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    ' gv2 comes from cell 4 and zv2 from cell 2.
                    D_Frm_Av_Vam_Fardi.gv2 = CInt(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                    D_Frm_Av_Vam_Fardi.zv2 = CInt(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString))
                    D_Frm_Av_Vam_Fardi.m12 = 0
                    D_Frm_Av_Vam_Fardi.m22 = 0
                    D_Frm_Av_Vam_Fardi.m32 = 0
                    ' Cells 14, 12, 10, 8 and 6 map to g2, k2, m2, t12 and t22.
                    D_Frm_Av_Vam_Fardi.g2 = CInt(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString))
                    D_Frm_Av_Vam_Fardi.k2 = CInt(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString))
                    D_Frm_Av_Vam_Fardi.m2 = CInt(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                    D_Frm_Av_Vam_Fardi.t12 = CInt(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                    D_Frm_Av_Vam_Fardi.t22 = CInt(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString))

                    ' This is the same check as in the TabItem7 vam2 branch. When C2 is at index 0
                    ' and control_shomare_chek is True, tt11 and tt12 are refilled from
                    ' max_sh_chek() and from dRemoteDate.
                    If D_Frm_Av_Vam_Fardi.C2.SelectedIndex = 0 And D_Frm_Av_Vam_Fardi.control_shomare_chek = True Then
                        D_Frm_Av_Vam_Fardi.tt11.Text = CStr(D_Frm_Av_Vam_Fardi.max_sh_chek())
                        D_Frm_Av_Vam_Fardi.tt12.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)

                    End If
                End If
                '**************
                If active_form = "C_Frm_Ep_hesab_alalhasabh" Then
                    ' t5 gets the code and t6 the name, and the seven alalhasabh fields come from
                    ' the reversed columns.
                    C_Frm_Ep_hesab.t5.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    C_Frm_Ep_hesab.t6.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    C_Frm_Ep_hesab.code_v1alalhasabh = CInt(Val(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                    C_Frm_Ep_hesab.code_v2alalhasabh = CInt(Val(DataGridView3.CurrentRow.Cells(2).Value.ToString))
                    C_Frm_Ep_hesab.code_galalhasabh = CInt(Val(DataGridView3.CurrentRow.Cells(14).Value.ToString))
                    C_Frm_Ep_hesab.code_kalalhasabh = CInt(Val(DataGridView3.CurrentRow.Cells(12).Value.ToString))
                    C_Frm_Ep_hesab.code_malalhasabh = CInt(Val(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                    C_Frm_Ep_hesab.code_talalhasabh = CInt(Val(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                    C_Frm_Ep_hesab.code_t2alalhasabh = CInt(Val(DataGridView3.CurrentRow.Cells(6).Value.ToString))
                End If


            End If
            ' Close is reached when no exception occurred. That includes an unmatched active_form
            ' and a tab that matched neither block.
            Me.Close()
        Catch ex As Exception
            ' The exception's Message is shown through Pmsgbox.ShowMessage with a fixed caption,
            ' an OK button, an error icon and right-aligned layout. The window is left open so
            ' that the user can pick again.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
