' Clones one fixed template's budget and accounting rows for each dehyariShow record whose code_a
' is '03' and whose code_dy does not yet appear in Coding. Copy reads that target list once. For
' each target it selects the template's rows from fourteen tables, filtered by a fixed code_dy
' literal, and swaps in the target's five identifier values. It then bulk-inserts the result back
' into the same table over set_data.con. objDbfunctions.FunQry does every read as a DataTable and
' SqlBulkCopy does every write. The first failed write shows an error and ends the whole run.
Partial Public Class Frm_main
#Region "variable of code" ' kodha
#End Region
  
    ''' <summary>
    ''' Runs one full pass: find targets, then for each target copy fourteen tables in a fixed
    ''' order. Inside a target the order matters. Coding is written eighth, and that write is what
    ''' removes the target from the next run's selection.
    ''' </summary>
    Private Sub Copy()
        Dim _dt As New DataTable
        ' Returns the five identifier columns in a fixed order. Everywhere in the loop, Item(0) to
        ' Item(4) are read by position as code_a, code_sh, code_b, code_da and code_dy. The NOT IN
        ' subquery skips any target that already has Coding rows, so a rerun only picks up targets
        ' not yet marked.
        _dt = objDbfunctions.FunQry("select code_a, code_sh, code_b, code_da, code_dy from  dehyariShow where code_a='03' and code_dy not in (select CodeDy from Coding) ", ClsFunction.DataType.DataTable)
        ' With no targets, nothing is read or written and no confirmation message appears.
        If _dt.Rows.Count > 0 Then
            ' Reused for every table read. Each FunQry call replaces its contents, so only the
            ' current table's template rows are in it when WriteToServer runs.
            Dim _dtb As New DataTable
            ' One pass per target. For example, with 3 targets and 2 template rows in sanad1,
            ' sanad1 gains 6 rows, 2 per target, each carrying that target's identifiers.
            For i As Integer = 0 To _dt.Rows.Count - 1

                'Budget_Omrani_Vahed
                _dtb = objDbfunctions.FunQry("SELECT         salmali, code_sh, sharh, '" + _dt.Rows(i).Item(0).ToString + "' as  code_a,'" + _dt.Rows(i).Item(1).ToString + "' as  code_sha, '" + _dt.Rows(i).Item(2).ToString + "' as code_b,'" + _dt.Rows(i).Item(3).ToString + "' as  code_da,'" + _dt.Rows(i).Item(4).ToString + "' as  code_dy  FROM            Budget_Omrani_Vahed where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' The query returns the template's Budget_Omrani_Vahed rows. The identifier
                ' columns are replaced by the target's values, inlined as quoted text. The alias
                ' names have no effect on the insert; only column position counts. The filter
                ' literal has a trailing space, which SQL Server's = comparison on strings
                ' ignores. With no template rows the table is skipped and the loop moves on.
                If _dtb.Rows.Count > 0 Then
                    ' A fresh SqlBulkCopy is made for each table over the shared connection
                    ' set_data.con, which this method neither opens nor closes. No ColumnMappings
                    ' are set, so source columns map to destination columns by ordinal. The
                    ' SELECT's column order must therefore match the table's column order exactly.
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        ' The destination is the same table the template rows were read from. The
                        ' copies sit beside the template and differ only in their five identifier
                        ' columns.
                        _SqlBLT.DestinationTableName = "Budget_Omrani_Vahed"
                        Try
                            ' Sends every row of _dtb in one call. The identifier values arrive as
                            ' strings from the inlined literals, and SQL Server converts them to
                            ' each destination column's type on insert.
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            ' Tells the user the send failed; the exception text itself is not
                            ' shown.
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            ' Stops the whole run. The remaining tables for this target and all
                            ' later targets are not copied. Rows already written by earlier bulk
                            ' copies stay in the database, because no transaction wraps them here.
                            ' The outer Finally still runs before the method returns.
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        ' Runs on success and on the Exit Sub path, so each SqlBulkCopy is
                        ' disposed before the next one is created or the method leaves.
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If

                'budje_date
                _dtb = objDbfunctions.FunQry("SELECT     salmali, '" + _dt.Rows(i).Item(0).ToString + "' as code_a, '" + _dt.Rows(i).Item(1).ToString + "' as code_sh, '" + _dt.Rows(i).Item(2).ToString + "' as code_b,'" + _dt.Rows(i).Item(3).ToString + "' as  code_da, '" + _dt.Rows(i).Item(4).ToString + "' as code_dy, date_pishnahadi, date_mosavab, date_motamem, date_motamem_p, sabt_daramad_pishnahadi, sabt_hazinejari_pishnahadi,  sabt_daramad_mosavab, sabt_hazinejari_mosavab, sabt_daramad_motamem, sabt_hazinejari_motamem, sabt_daramad_motamem_p, sabt_hazinejari_motamem_p, flag_daramad, flag_hazinejari,   sabt_pishnahadi, sabt_mosavab, sabt_motamem, sabt_motamem_p, flag_sabt, flag_daramad_mosavab, flag_hazinejari_mosavab, flag_sabt_mosavab, flag_daramad_p_motamem, flag_hazinejari_p_motamem, " & _
            "  flag_sabt_p_motamem, flag_daramad_motamem, flag_hazinejari_motamem, flag_sabt_motamem   FROM            budje_date where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template budje_date rows with the identifiers placed right after salmali. The
                ' query is joined from two string pieces. The leading spaces of the second piece
                ' keep the column names apart. The write block below follows the same create,
                ' write, dispose and exit-on-error pattern as the first table.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "budje_date"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If

                'budje_pishnahadi_daramad
                _dtb = objDbfunctions.FunQry("SELECT        salmali,  code_g,   code_k,   code_m,   code_t,   code_t2, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari,  '" + _dt.Rows(i).Item(0).ToString + "' as  code_a, '" + _dt.Rows(i).Item(1).ToString + "' as  code_sh, '" + _dt.Rows(i).Item(2).ToString + "' as  code_b,  '" + _dt.Rows(i).Item(3).ToString + "' as code_da, '" + _dt.Rows(i).Item(4).ToString + "' as  code_dy, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, sahm_jarie_motamem_p  FROM            budje_pishnahadi_daramad where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template budje_pishnahadi_daramad rows. Here the identifiers sit in the middle
                ' of the list, between sahm_jari and mab_boje_m. That matches this table's own
                ' column order, because mapping is by ordinal.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "budje_pishnahadi_daramad"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If

                'budje_pishnahadi_hazinejari
                _dtb = objDbfunctions.FunQry("SELECT        salmali, code_g, code_k, code_m, code_t, code_t2, '" + _dt.Rows(i).Item(0).ToString + "' as  code_a, '" + _dt.Rows(i).Item(1).ToString + "' as  code_sh, '" + _dt.Rows(i).Item(2).ToString + "' as  code_b, '" + _dt.Rows(i).Item(3).ToString + "' as  code_da,  '" + _dt.Rows(i).Item(4).ToString + "' as code_dy, tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl,  tadad_pishnadi, mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p FROM            budje_pishnahadi_hazinejari where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)
                  
                ' Template budje_pishnahadi_hazinejari rows, with the identifiers after code_t2
                ' and before the tadad_ and mab_ amount columns. As before, column position
                ' decides where each value lands.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "budje_pishnahadi_hazinejari"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If

                'budje_pishnahadi_hazineomrani
                _dtb = objDbfunctions.FunQry("SELECT        salmali, code_g, code_k, code_m, code_t, code_t2,'" + _dt.Rows(i).Item(0).ToString + "' as  code_a, '" + _dt.Rows(i).Item(1).ToString + "' as code_sh,'" + _dt.Rows(i).Item(2).ToString + "' as  code_b,'" + _dt.Rows(i).Item(3).ToString + "' as  code_da, '" + _dt.Rows(i).Item(4).ToString + "' as code_dy, pi_salshoro, pi_salpayan, pi_modateejra, pi_olaviat, pi_address, pi_karfarma, pi_paymani, pi_amani,  pi_garardadi, pi_sayer, pi_moamalati, pi_tamalok, pi_ejrayi, pi_jadid, pi_nimasakhte, pi_mostamer, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani,  ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, " & _
                  "  mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address,  p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi, p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer, flag, pi_sabt, ms_sabt, mt_sabt, " & _
                  "   p_mt_sabt, flag_mosavab, flag_p_motamem, flag_motamem FROM            budje_pishnahadi_hazineomrani where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template budje_pishnahadi_hazineomrani rows. This is the widest select, built
                ' from three string pieces joined with &. Each piece starts with spaces so
                ' adjacent column names do not run together. The pi_, ms_, mt_ and p_mt_ column
                ' groups must keep the table's physical order.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "budje_pishnahadi_hazineomrani"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If

                'budje_pishnahadi_hazineomrani_amaliatproge
                _dtb = objDbfunctions.FunQry("SELECT        salmali, code_g, code_k, code_m, code_t, code_t2,'" + _dt.Rows(i).Item(0).ToString + "' as   code_a,'" + _dt.Rows(i).Item(1).ToString + "' as   code_sh,'" + _dt.Rows(i).Item(2).ToString + "' as   code_b,'" + _dt.Rows(i).Item(3).ToString + "' as   code_da,'" + _dt.Rows(i).Item(4).ToString + "' as   code_dy, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar,  ms_hazinevahed, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel FROM            budje_pishnahadi_hazineomrani_amaliatproge where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template budje_pishnahadi_hazineomrani_amaliatproge rows, with the identifiers
                ' after the six code columns. The same ordinal-mapping rule applies to the pi_,
                ' ms_, mt_ and p_mt_ groups that follow.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "budje_pishnahadi_hazineomrani_amaliatproge"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If

                'budje_pishnahadi_hazineomrani_manabetamin
                _dtb = objDbfunctions.FunQry("SELECT         salmali, code_g, code_k, code_m, code_t, code_t2, '" + _dt.Rows(i).Item(0).ToString + "' as  code_a, '" + _dt.Rows(i).Item(1).ToString + "' as  code_sh, '" + _dt.Rows(i).Item(2).ToString + "' as  code_b,'" + _dt.Rows(i).Item(3).ToString + "' as   code_da,'" + _dt.Rows(i).Item(4).ToString + "' as   code_dy, pi_manbae_tamin, pi_etabar_pishnahadi, ms_manbae_tamin, ms_etabar_pishnahadi, mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi FROM            budje_pishnahadi_hazineomrani_manabetamin where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template budje_pishnahadi_hazineomrani_manabetamin rows. It follows the same
                ' layout as the other hazineomrani tables: salmali and five code columns, then the
                ' identifiers, then paired manbae_tamin and etabar_pishnahadi values per group.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "budje_pishnahadi_hazineomrani_manabetamin"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If
                'Coding
                _dtb = objDbfunctions.FunQry("SELECT         '" + _dt.Rows(i).Item(0).ToString + "' as  CodeA,  '" + _dt.Rows(i).Item(1).ToString + "' as CodeSh,  '" + _dt.Rows(i).Item(2).ToString + "' as CodeB, '" + _dt.Rows(i).Item(3).ToString + "' as  CodeDa, '" + _dt.Rows(i).Item(4).ToString + "' as  CodeDy, Salmali, CodeG, CodeK, CodeM, CodeT1, CodeT2, CodeH, Name, Sath, Sabt  FROM            Coding where CodeDy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template Coding rows, using CodeA-style column names and the identifiers first.
                ' This write marks the target as done for later runs through the NOT IN filter. If
                ' the template has no Coding rows, the target stays unmarked and a rerun copies
                ' all its other tables again.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "Coding"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If
                'Ersal
                _dtb = objDbfunctions.FunQry("SELECT       '" + _dt.Rows(i).Item(0).ToString + "' as   code_a, '" + _dt.Rows(i).Item(1).ToString + "' as  code_sh, '" + _dt.Rows(i).Item(2).ToString + "' as  code_b,  '" + _dt.Rows(i).Item(3).ToString + "' as code_da,  '" + _dt.Rows(i).Item(4).ToString + "' as code_dy, DateErsal FROM            Ersal where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template Ersal rows: the identifiers followed by DateErsal. This and every later
                ' write come after Coding. If one of them fails, the target is already marked and
                ' a rerun will not select it to fill the remaining tables.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "Ersal"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If
                'groh_vabaste
                _dtb = objDbfunctions.FunQry("SELECT         salmali, code_m, name_m, sharh, gofl,  '" + _dt.Rows(i).Item(0).ToString + "' as code_a,  '" + _dt.Rows(i).Item(1).ToString + "' as code_sh, '" + _dt.Rows(i).Item(2).ToString + "' as  code_b,  '" + _dt.Rows(i).Item(3).ToString + "' as code_da, '" + _dt.Rows(i).Item(4).ToString + "' as  code_dy FROM            groh_vabaste where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template groh_vabaste rows, with the identifiers after gofl, matching this
                ' table's trailing column positions.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "groh_vabaste"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If
                'sal_mali
                _dtb = objDbfunctions.FunQry("SELECT        code, name, shoro, payan, name_sal_gabl,  '" + _dt.Rows(i).Item(0).ToString + "' as code_a,  '" + _dt.Rows(i).Item(1).ToString + "' as code_sh,  '" + _dt.Rows(i).Item(2).ToString + "' as code_b,  '" + _dt.Rows(i).Item(3).ToString + "' as code_da,  '" + _dt.Rows(i).Item(4).ToString + "' as code_dy FROM            sal_mali where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template sal_mali rows. This table is also filtered by code_dy, so each target
                ' gets its own copy of the template's year rows (code, name, shoro, payan,
                ' name_sal_gabl) followed by the identifiers.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "sal_mali"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If
                'sanad1
                _dtb = objDbfunctions.FunQry("SELECT         salmali, code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, id, noe, code_sal, '" + _dt.Rows(i).Item(0).ToString + "' as  code_a,  '" + _dt.Rows(i).Item(1).ToString + "' as code_sh, '" + _dt.Rows(i).Item(2).ToString + "' as  code_b,  '" + _dt.Rows(i).Item(3).ToString + "' as code_da, '" + _dt.Rows(i).Item(4).ToString + "' as  code_dy FROM            sanad1 where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template sanad1 rows. The id column is selected and written like any other
                ' value. Whatever the template holds in id is carried into every copy.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "sanad1"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If
                'sanad2
                _dtb = objDbfunctions.FunQry("SELECT       salmali, code_s, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, code_h_m, name_h_m, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd, code_md, code_td, vagh,  '" + _dt.Rows(i).Item(0).ToString + "' as code_a,  '" + _dt.Rows(i).Item(1).ToString + "' as code_sh, '" + _dt.Rows(i).Item(2).ToString + "' as  code_b, '" + _dt.Rows(i).Item(3).ToString + "' as  code_da,  '" + _dt.Rows(i).Item(4).ToString + "' as code_dy, chek, sh_fish, code_t2d, code_t2, code_goroh, code_zirgoroh, code_goroh_d, code_zirgoroh_d FROM            sanad2 where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template sanad2 rows. The identifiers sit between vagh and chek, and the later
                ' code_t2d through code_zirgoroh_d columns follow them in table order.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "sanad2"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If
                'zirgroh_vabaste
                _dtb = objDbfunctions.FunQry("SELECT   salmali, code_m, name_m, sharh, gofl,   '" + _dt.Rows(i).Item(0).ToString + "' as code_a,  '" + _dt.Rows(i).Item(1).ToString + "' as  code_sh,   '" + _dt.Rows(i).Item(2).ToString + "' as code_b,   '" + _dt.Rows(i).Item(3).ToString + "' as code_da,  '" + _dt.Rows(i).Item(4).ToString + "' as  code_dy, code_groh  FROM            zirgroh_vabaste where code_dy='012032267 ' ", ClsFunction.DataType.DataTable)

                ' Template zirgroh_vabaste rows. Same shape as groh_vabaste plus a trailing
                ' code_groh, which is copied unchanged. A copied row keeps its group reference to
                ' the template's code_groh value.
                If _dtb.Rows.Count > 0 Then
                    Dim _SqlBLT As New Data.SqlClient.SqlBulkCopy(set_data.con)
                    Try
                        _SqlBLT.DestinationTableName = "zirgroh_vabaste"
                        Try
                            _SqlBLT.WriteToServer(_dtb)
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Finally
                        End Try
                    Finally
                        If Not _SqlBLT Is Nothing Then
                            CType(_SqlBLT, IDisposable).Dispose()
                        End If
                    End Try
                End If
            Next
            ' Reached only when every target finished all fourteen tables without a failed write.
            ' Any Exit Sub above skips this confirmation.
            MessageBox.Show("Ok")
        End If
    End Sub
End Class
