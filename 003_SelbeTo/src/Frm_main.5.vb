' Copies one fixed set of accounting and budget rows into every administration that has not been
' set up yet. A button handler reads the pending administrations from dehyari. For each one, it
' reads each source table, adds that administration's five key values as constant string columns,
' and bulk-writes the result with SqlBulkCopy over the shared set_data.con connection. Reads go
' through objDbfunctions.FunQry and writes go directly through SqlBulkCopy, with tables handled in
' a fixed order, one administration at a time. SqlValue is the single helper that turns a key
' value into text that can sit inside a quoted SQL literal.
Imports SelbeTo.Cacul
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports SelbeTo.UnZip
Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports DevComponents.DotNetBar

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loops over pending administrations and, for each, repeats the same read-then-bulk-write step
    ''' for 23 tables. Every step builds its SELECT so that its column order equals the destination
    ''' table's column order. No ColumnMappings are set, so SqlBulkCopy maps source columns to
    ''' destination columns by position. Adding, removing or moving a column in any SELECT, or in
    ''' the destination table, shifts every later value into the wrong column or makes the write
    ''' fail.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 
        ' Both tables are replaced by FunQry results before they are read; these empty instances
        ' only give the variables a starting value.
        Dim t As New DataTable
        Dim dts As New DataTable

        ' Picks administrations whose sabt is '0' and whose code_dy has no row yet in dasta_chek,
        ' samat or goroh_hasab. This method fills all three of those tables, so an administration
        ' written here drops out of later runs. The list is read once, before any write, so rows
        ' added during this run don't change it. Under standard SQL NOT IN semantics, a NULL
        ' code_dy in any of the three subqueries makes the test unknown for every row, and the
        ' list comes back empty. Columns 0 to 4 of each row are code_a, code_sh, code_b, code_da
        ' and code_dy, the order every later query relies on.
        t = objDbfunctions.FunQry("select code_a,code_sh,code_b,code_da,code_dy from dehyari where sabt='0' and code_dy not in (select code_dy from dasta_chek)and code_dy not in (select code_dy from samat )and code_dy not in (select code_dy from goroh_hasab )  ", ClsFunction.DataType.DataTable)


        ' One pass per administration: each pass writes its tables in the order below, and the
        ' next administration starts only after the last table of the current one is written.
        For i As Integer = 0 To t.Rows.Count - 1


            ' sanad1a is read with no WHERE clause, so all its rows are copied again for each
            ' administration, each copy stamped with that administration's keys; with 10 rows in
            ' sanad1a and 3 administrations, sanad1 gains 30 rows. The keys enter as quoted string
            ' literals, so leading zeros survive until SQL Server converts them to the destination
            ' types. The result has 18 columns: 13 from sanad1a at ordinals 0 to 12, then code_a
            ' to code_dy at ordinals 13 to 17.
            dts = objDbfunctions.FunQry("SELECT        salmali,  code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, id, noe, code_sal, '" & SqlValue(t.Rows(i).Item(0)) & "' as  code_a, '" & SqlValue(t.Rows(i).Item(1)) & "' as  code_sh, '" & SqlValue(t.Rows(i).Item(2)) & "' as  code_b, '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da, '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy  FROM            sanad1a  ", ClsFunction.DataType.DataTable)
            ' An empty source skips the write entirely and the pass goes on to the next table,
            ' with no row written and no message for it.
            If dts.Rows.Count > 0 Then

                ' A new SqlBulkCopy is made for each table over the shared connection, which must
                ' already be open for WriteToServer to succeed. With the default options used
                ' here, triggers on the destination don't fire and check constraints aren't
                ' checked. An identity column in the destination also gets newly generated values
                ' instead of the copied ones.
                Using Bulk As New SqlBulkCopy(set_data.con)
                    ' Source sanad1a and destination sanad1 are different tables, unlike most
                    ' steps below, where rows are read from and written back to the same table.
                    Bulk.DestinationTableName = "sanad1"
                    ' A failed write is shown to the user and ends the copy, so no later table or
                    ' administration is written. Each table is written on its own
                    ' with no shared transaction, so tables already written for this
                    ' administration stay written.
                    Try ' Write from the source to the destination.
                        ' BatchSize is left at its default, so all rows of this table go to the
                        ' server as one batch.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        ' Leaving the method from inside Using still disposes the SqlBulkCopy
                        ' before control returns to the form.
                        Exit Sub
                    End Try
                End Using
            End If
            ' Like sanad1a, sanad2a is copied whole for every administration. Here the key columns
            ' sit in the middle. The first 24 columns come from sanad2a, so code_a is ordinal 24
            ' and code_dy ordinal 28. Eight more sanad2a columns follow, for 37 in all, and
            ' sanad2's columns must follow the same order.
            dts = objDbfunctions.FunQry("SELECT        salmali,  code_s, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, code_h_m, name_h_m, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd, code_md,   code_td, vagh, '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a, '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh, '" & SqlValue(t.Rows(i).Item(2)) & "' as  code_b, '" & SqlValue(t.Rows(i).Item(3)) & "' as  code_da, '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, chek, sh_fish, code_t2d, code_t2, code_goroh, code_zirgoroh, code_goroh_d, code_zirgoroh_d FROM           sanad2a    ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "sanad2"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If

            ' From here on, rows are read from the destination table itself. The WHERE clause
            ' limits them to the one set whose key columns equal the fixed values shown, and that
            ' set serves as the template for every administration. Rows written for earlier
            ' administrations carry other key values, so each pass reads the same template set
            ' rather than the growing table. When a selected administration has exactly these key
            ' values, its pass writes the template rows again under unchanged keys.
            dts = objDbfunctions.FunQry("SELECT        salmali, code_g, code_k, code_m, code_t, code_t2, name_t2, sharh, g_fahal, code_h, m_h, maheat_h, '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, noe_vabaste, code_boje from tafsili_hasab2   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "tafsili_hasab2"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If


            ' Same template copy as tafsili_hasab2 above, but this table has name_t in place of
            ' code_t2 and name_t2. That leaves 11 columns before the keys instead of 12, and the
            ' trailing noe_vabaste and code_boje move down one ordinal.
            dts = objDbfunctions.FunQry("SELECT       salmali, code_g, code_k, code_m, code_t, name_t, sharh, g_fahal, code_h, m_h, maheat_h, '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, noe_vabaste, code_boje from tafsili_hasab   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "tafsili_hasab"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If

            ' Here maheat_h comes before g_fahal and code_h, and sharh comes last before the keys.
            ' The order must match moein_hasab's own column order rather than the order used in
            ' the tafsili tables.
            dts = objDbfunctions.FunQry("SELECT       salmali, code_g, code_k, code_m, name_m, maheat_h, g_fahal, code_h, sharh,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, noe_vabaste, code_boje from moein_hasab   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "moein_hasab"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If


            ' The column is named mahiat_h in this SELECT, unlike maheat_h above; names matter
            ' only to the source query, since the write matches by position. No noe_vabaste or
            ' code_boje columns follow the keys for kol_hasab.
            dts = objDbfunctions.FunQry("SELECT      salmali, code_g, code_k, name_k, mahiat_h, code_h, sharh,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy  from kol_hasab   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "kol_hasab"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If


            ' goroh_hasab is one of the three tables the first query checks. Once this write adds
            ' rows for an administration, later runs skip that administration even if a later
            ' table in its pass failed, because nothing here removes those rows.
            dts = objDbfunctions.FunQry("SELECT      salmali, code_g, name_g, sharh, noe_h, code_h,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy  from goroh_hasab   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "goroh_hasab"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' groh_vabaste and zirgroh_vabaste below share the same first five columns and keys;
            ' the two column lists differ only in the code_groh column that zirgroh_vabaste adds
            ' at the end.
            dts = objDbfunctions.FunQry("SELECT      salmali, code_m, name_m, sharh, gofl,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy  from groh_vabaste   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "groh_vabaste"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            dts = objDbfunctions.FunQry("SELECT      salmali, code_m, name_m, sharh, gofl,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy , code_groh from zirgroh_vabaste   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "zirgroh_vabaste"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' ertabat_groh_vabaste has code_groh right after salmali, so the account codes start
            ' at ordinal 2 and the keys sit at ordinals 9 to 13.
            dts = objDbfunctions.FunQry("SELECT         salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy  from ertabat_groh_vabaste   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "ertabat_groh_vabaste"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' Compared with the step above, code_zirgroh after code_groh shifts the keys to
            ' ordinals 10 to 14, and code_v after them becomes the last ordinal.
            dts = objDbfunctions.FunQry("SELECT      salmali, code_groh, code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, code_v  from ertabat_zirgroh_vabaste   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "ertabat_zirgroh_vabaste"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If

            ' In Budget_Omrani_Amaliat and Budget_Omrani_Vahed, code_sh is one of the table's own
            ' data columns. The second key is therefore aliased code_sha, and the template filter
            ' also tests code_sha. The value written into it is still column 1 of the dehyari row.
            dts = objDbfunctions.FunQry("SELECT        salmali, code_sh, sharh,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sha,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy  from Budget_Omrani_Amaliat   where   code_a='03' and code_sha='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "Budget_Omrani_Amaliat"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' Same column layout as Budget_Omrani_Amaliat: salmali, code_sh and sharh at ordinals
            ' 0 to 2, then the five keys, with code_sha as the second key.
            dts = objDbfunctions.FunQry("SELECT      salmali, code_sh, sharh,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sha,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy  from Budget_Omrani_Vahed   where   code_a='03' and code_sha='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "Budget_Omrani_Vahed"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' budje_date places the five keys right after salmali, ahead of all its date, sabt and
            ' flag columns, so here they are ordinals 1 to 5.
            dts = objDbfunctions.FunQry("SELECT       salmali,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, date_pishnahadi, date_mosavab, date_motamem, date_motamem_p, sabt_daramad_pishnahadi, sabt_hazinejari_pishnahadi, sabt_daramad_mosavab,   sabt_hazinejari_mosavab, sabt_daramad_motamem, sabt_hazinejari_motamem, sabt_daramad_motamem_p, sabt_hazinejari_motamem_p, flag_daramad, flag_hazinejari, sabt_pishnahadi, sabt_mosavab,  sabt_motamem, sabt_motamem_p, flag_sabt, flag_daramad_mosavab, flag_hazinejari_mosavab, flag_sabt_mosavab, flag_daramad_p_motamem, flag_hazinejari_p_motamem, flag_sabt_p_motamem,   flag_daramad_motamem, flag_hazinejari_motamem, flag_sabt_motamem  from budje_date   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "budje_date"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' Twelve columns precede the keys, so code_a is ordinal 12 and code_dy ordinal 16; six
            ' more columns follow, 23 in all.
            dts = objDbfunctions.FunQry("SELECT      salmali, code_g, code_k, code_m, code_t, code_t2, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, sahm_jarie_motamem_p  from budje_pishnahadi_daramad   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "budje_pishnahadi_daramad"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' The keys follow the six code columns salmali to code_t2 at ordinals 6 to 10. The
            ' twelve tadad and mab columns come after them.
            dts = objDbfunctions.FunQry("SELECT        salmali, code_g, code_k, code_m, code_t, code_t2,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl, tadad_pishnadi,  mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p  from budje_pishnahadi_hazinejari   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "budje_pishnahadi_hazinejari"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' This is the widest SELECT: 6 code columns, the 5 keys, and four groups with prefixes
            ' pi_, ms_, mt_ and p_mt_. Each group has the same 16 suffixes in the same order. The
            ' 8 sabt and flag columns come last, for 83 columns in all, and a suffix moved in one
            ' group alone would misplace every column after it.
            dts = objDbfunctions.FunQry("SELECT      salmali, code_g, code_k, code_m, code_t, code_t2,   '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, pi_salshoro, pi_salpayan, pi_modateejra, pi_olaviat, pi_address, pi_karfarma, pi_paymani, pi_amani,  pi_garardadi, pi_sayer, pi_moamalati, pi_tamalok, pi_ejrayi, pi_jadid, pi_nimasakhte, pi_mostamer, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani,  ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address,   p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi, p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer, flag, pi_sabt, ms_sabt, mt_sabt,  p_mt_sabt, flag_mosavab, flag_p_motamem, flag_motamem  from budje_pishnahadi_hazineomrani   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "budje_pishnahadi_hazineomrani"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' Four prefixed groups of five columns each follow the keys: amaliat, vahed, magdar,
            ' hazinevahed, dalayel. With 6 code columns and 5 keys first, that makes 31 columns.
            dts = objDbfunctions.FunQry("SELECT     salmali, code_g, code_k, code_m, code_t, code_t2,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar,  ms_hazinevahed, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel  from budje_pishnahadi_hazineomrani_amaliatproge   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "budje_pishnahadi_hazineomrani_amaliatproge"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' Four prefixed pairs, manbae_tamin then etabar_pishnahadi, follow the keys, giving 6
            ' + 5 + 8 = 19 columns.
            dts = objDbfunctions.FunQry("SELECT       salmali, code_g, code_k, code_m, code_t, code_t2,   '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, pi_manbae_tamin, pi_etabar_pishnahadi, ms_manbae_tamin, ms_etabar_pishnahadi, mt_manbae_tamin,  mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi  from budje_pishnahadi_hazineomrani_manabetamin   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "budje_pishnahadi_hazineomrani_manabetamin"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' sal_mali has no salmali column; five of its own columns come first, so the keys sit
            ' at ordinals 5 to 9.
            dts = objDbfunctions.FunQry("SELECT      code, name, shoro, payan, name_sal_gabl,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy  from sal_mali   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "sal_mali"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' samat is the second table the first query checks. It has no salmali column; twelve
            ' name, samat and control columns precede the keys at ordinals 12 to 16, and the rest
            ' of its settings columns follow.
            dts = objDbfunctions.FunQry("SELECT        name1, name2, name3, name4, samat1, samat2, samat3, samat4, tayid_karbar, tayid_poshtiban, kontrol_boje, kotrol_sh_chek,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, kotrol_sh_fish, chap, new_sanad,  h_v, h_m, h_p, h_b, h_ch, h_c, form_main, tadad_chap_barge_chek, AmzakonandeDafater, AmzakonandeTaraz, AmzakonandeDaryaft, AmzakonandePardakht, EmzaSanad, SheklChapDaryaft, SheklChapListbank, TakrarArtiklSanad, KontrolSabtDaramadha, CopySharhKoli, CopyNameHesab, sarrasid_chek_daryafti, NoeChepSanad, FormatSanadhazine  from samat   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "samat"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' Twenty columns precede the keys, so code_a is ordinal 20 and code_dy ordinal 24;
            ' code_t2b, code_t2_dar, code_goroh_d and code_zirgoroh_d follow.
            dts = objDbfunctions.FunQry("SELECT     salmali, code_hb, name_hb, code_gb, code_kb, code_mb, code_tb, code_d, name_d, mablag, date_ch, vazeat, code_dar, name_dar, code_g_dar, code_k_dar, code_m_dar, code_t_dar, sh_chek, r,  '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, code_t2b, code_t2_dar, code_goroh_d, code_zirgoroh_d  from moror_dasta_chek   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "moror_dasta_chek"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
            ' dasta_chek is the last table of each pass and the third table the first query
            ' checks; only after it is written does the loop move on to the next administration.
            dts = objDbfunctions.FunQry("SELECT       salmali, code_g, code_k, code_m, code_t, code_h, name_h, code_dasta, name_dasta, sh_sh, sh_pa, tadad,   '" & SqlValue(t.Rows(i).Item(0)) & "' as code_a,  '" & SqlValue(t.Rows(i).Item(1)) & "' as code_sh,  '" & SqlValue(t.Rows(i).Item(2)) & "' as code_b,  '" & SqlValue(t.Rows(i).Item(3)) & "' as code_da,  '" & SqlValue(t.Rows(i).Item(4)) & "' as code_dy, code_t2  from dasta_chek   where   code_a='03' and code_sh='02' and code_b='02' and code_da='0001' and code_dy='033026023'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then

                Using Bulk As New SqlBulkCopy(set_data.con)
                    Bulk.DestinationTableName = "dasta_chek"
                    Try ' Write from the source to the destination.
                        Bulk.WriteToServer(dts)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If

        Next
        ' This is shown after the loop only when no write failed, and also when no
        ' administration was selected.
        MessageBox.Show("ok")

    End Sub

    ''' <summary>
    ''' Renders a cell value as text for a single-quoted SQL literal. Surrounding spaces are trimmed
    ''' and each single quote is doubled, so the value cannot end the literal early. A database null
    ''' arrives as DBNull, whose ToString gives an empty string, so it becomes an empty literal
    ''' rather than SQL NULL.
    ''' </summary>
    Private Shared Function SqlValue(ByVal value As Object) As String
        ' For example, " O'Neil " becomes O''Neil, which the query text then wraps as 'O''Neil'.
        Return Trim(value.ToString).Replace("'", "''")
    End Function
 
End Class
