' Recomputes four comparison columns of the budget rows of the current unit and year, then stores
' them. mohasebe first picks which budget column of year code_sal_gabl to read (mab_noe) and
' resets the stored columns. It then reads the detail rows plus a totals row from
' budje_pishnahadi_daramad_show into the pishnahadi table. Depending on set_narmafzar.NoeMali and
' set_data.salmali, at most one branch fills mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl,
' mab_p_v_g_sa_mabna_baravord and mab_p_v_g_noh_mabna_baravord from sanad nets and budget sums,
' using code mappings read from Excel sheets through the ACE OLE DB provider, with QryCodeH
' serving the 1399 branch. Each detail row is then inserted or updated and dg_show is called;
' Option Compare Text makes every = and <> between strings here case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form_Budget_Pishnahadi_Daramad99
    Inherits System.Windows.Forms.Form

    Private Function QryCodeH(ByVal sql As String, ByVal code98 As String, ByVal code97 As String) As DataTable
        Dim tb As New DataTable
        Try
            Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
            cmd.CommandType = CommandType.Text
            ' AddWithValue infers the parameter type from the String argument, so both codes reach
            ' the server as text and are compared with code_h or code_h_t2 under the server's
            ' conversion rules.
            cmd.Parameters.AddWithValue("@code98", code98)
            cmd.Parameters.AddWithValue("@code97", code97)
            Dim da As New SqlDataAdapter(cmd)
            ' SqlDataAdapter.Fill opens the connection itself when it is closed and returns it to
            ' that state afterwards, so the command needs no explicit Open.
            da.Fill(tb)
        Catch ex As Exception

        End Try
        Return tb
    End Function

    ''' <summary>
    ''' Steps must stay in this order: choose mab_noe, reset the stored columns, read the rows, run
    ''' the one year branch matching salmali, save each detail row, then call dg_show. Any exception
    ''' that is not caught by an inner Try lands in the outer Catch, which silently skips every
    ''' remaining step, including the save loop and dg_show.
    ''' </summary>
    Public Sub mohasebe()
        Try
            ' mokhraj divides and mokhraj1 multiplies the budget sums inside SQL, as Round(sum /
            ' mokhraj, 0) * mokhraj1; both are set from ComboBox9 below, and they keep their
            ' Integer default of 0 when none of the listed indexes is selected.
            Dim mokhraj1, mokhraj As Integer


            ' mab_noe is a column name concatenated into the budget-sum query of the NoeMali 1/3
            ' branch. It starts as mab_boje_p, and each of the four budje_date checks below may
            ' overwrite it.
            Dim mab_noe As String
            mab_noe = "mab_boje_p"
            Dim sum As Double
            Dim tb_mab_noe As New DataTable
            ' Four budje_date lookups for year code_sal_gabl run in a fixed order, and each hit
            ' overwrites mab_noe, so the last flag equal to '1' wins. The order is
            ' sabt_pishnahadi, sabt_mosavab, sabt_motamem_p, sabt_motamem. Example: with
            ' sabt_mosavab and sabt_motamem both '1', mab_noe ends as mab_boje_motamem; with none
            ' set it stays mab_boje_p.
            tb_mab_noe = objDbfunctions.FunQry("select sabt_pishnahadi from  budje_date where sabt_pishnahadi='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(code_sal_gabl) & "  ", ClsFunction.DataType.DataTable)
            If tb_mab_noe.Rows.Count > 0 Then
                mab_noe = "mab_boje_p"
            End If
            tb_mab_noe = objDbfunctions.FunQry("select sabt_mosavab from  budje_date where sabt_mosavab='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(code_sal_gabl) & "  ", ClsFunction.DataType.DataTable)
            If tb_mab_noe.Rows.Count > 0 Then
                mab_noe = "mab_boje_m"
            End If
            tb_mab_noe = objDbfunctions.FunQry("select sabt_motamem_p from  budje_date where sabt_motamem_p='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(code_sal_gabl) & "  ", ClsFunction.DataType.DataTable)
            If tb_mab_noe.Rows.Count > 0 Then
                mab_noe = "mab_boje_motamem_p"
            End If
            tb_mab_noe = objDbfunctions.FunQry("select sabt_motamem from  budje_date where sabt_motamem='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(code_sal_gabl) & "  ", ClsFunction.DataType.DataTable)
            If tb_mab_noe.Rows.Count > 0 Then
                mab_noe = "mab_boje_motamem"
            End If


            ' This update sets mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, MR5,
            ' mab_p_v_g_sa_mabna_baravord and mab_p_v_g_noh_mabna_baravord to 0 and stamps
            ' DateSabt on every row of the current unit in set_data.id_salmali. It executes before
            ' the select on budje_pishnahadi_daramad_show below, so moving it after that read
            ' changes what the rows start with.
            Dim Command As New SqlCommand

            Dim sql As String
            Command.Connection = ClsFunction.setcon()
            Command.CommandText = " update budje_pishnahadi_daramad set DateSabt='" & set_data.date_roze & "' ," & _
    "mab_p_v_g_dore_gabl=@mab_p_v_g_dore_gabl,mab_p_b_m_dore_gabl=@mab_p_b_m_dore_gabl,MR5=@MR5,mab_p_v_g_sa_mabna_baravord=@mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord=@mab_p_v_g_noh_mabna_baravord  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " "

            Command.CommandType = CommandType.Text
            ' All five columns are bound to 0 as parameters, while DateSabt and the key values are
            ' concatenated into the command text.
            Command.Parameters.AddWithValue("@mab_p_v_g_dore_gabl", 0)
            Command.Parameters.AddWithValue("@mab_p_b_m_dore_gabl", 0)

            Command.Parameters.AddWithValue("@MR5", 0)

            Command.Parameters.AddWithValue("@mab_p_v_g_sa_mabna_baravord", 0)
            Command.Parameters.AddWithValue("@mab_p_v_g_noh_mabna_baravord", 0)

            ' A failure of the reset is swallowed, and the calculation goes on with whatever is
            ' already stored.
            Try
                Command.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            ' ComboBox9 selects the scaling used in every budget-sum query. Indexes 0 to 2 divide
            ' by 1, 1000 or 1,000,000 and round. Indexes 3 and 4 keep the rounded sum and multiply
            ' it by 1000 or 1,000,000. Example: a sum of 2,345,000 gives 2345 with index 1 and
            ' 2,345,000,000 with index 3.
            If ComboBox9.SelectedIndex = 0 Then
                mokhraj = 1
                mokhraj1 = 1

            End If
            If ComboBox9.SelectedIndex = 1 Then
                mokhraj = 1000
                mokhraj1 = 1
            End If
            If ComboBox9.SelectedIndex = 2 Then
                mokhraj = 1000000
                mokhraj1 = 1
            End If
            If ComboBox9.SelectedIndex = 3 Then
                mokhraj = 1
                mokhraj1 = 1000
            End If
            If ComboBox9.SelectedIndex = 4 Then
                mokhraj = 1
                mokhraj1 = 1000000
            End If

            ''''''''''''''''''''''''''''''''

            Dim pishnahadi As New DataTable
            ' tb_mab_bas_ holds the result of almost every query below in turn. Its row count
            ' after the LoadeAvalD lookup also gates each year branch, so the order of assignments
            ' to it matters.
            Dim tb_mab_bas_ As New DataTable
            ' The select reads the detail rows (noe '1') for the current unit and year, and s1 and
            ' s2 are appended to its WHERE text as further filters. Column 0 is code_h_t2, which
            ' every mapping step below reads by position as Rows(i)(0), so the column order of
            ' this select is relied upon.
            sql = "select code_h_t2,name_t2,mab_p_v_g_dore_gabl,mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,sum_mab_p_v_g,mab_boje_p,sahm_jari,code_g,code_k,code_m,code_t,code_t2,'1' as noe ,isnull(MR5,0) as MR5  from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & "   "

            ' The second part of the UNION adds one totals row with an empty code, a fixed label,
            ' zero codes and noe '2', and ORDER BY noe places it after all detail rows. Because
            ' this is UNION rather than UNION ALL, two detail rows identical in every selected
            ' column would come back as one row.
            sql = sql & " union select '','جمع' as a,sum(mab_p_v_g_dore_gabl),sum(mab_p_b_m_dore_gabl),sum(mab_p_v_g_sa_mabna_baravord),sum(mab_p_v_g_noh_mabna_baravord),sum(sum_mab_p_v_g),sum(mab_boje_p),'0','0','0','0','0','0','2' as noe,sum(MR5) as MR5   from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & "   order by noe,code_g,code_k,code_m,code_t,code_t2"
            pishnahadi = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)


            ' Only the existence of a budje_date row (LoadeAvalD) for the current year matters
            ' here. Only the branch whose salmali test matches can run, and none of the earlier
            ' branches reassigns tb_mab_bas_ when it is skipped. So the Rows.Count > 0 checks of
            ' the 1401, 1400 and 1399 branches still test this lookup, and any new code that
            ' reassigns tb_mab_bas_ above them would change the gate.
            tb_mab_bas_ = objDbfunctions.FunQry("select LoadeAvalD from budje_date where   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)



            Dim code_sarfasl As String
            ' This branch runs for NoeMali 1 or 3 from 1402 onward, and only when that budje_date
            ' row exists. Its mappings come from the hesab sheet and the code_hasab rows of two
            ' years rather than from fixed code_g values.
            If (set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 3) And set_data.salmali >= 1402 And tb_mab_bas_.Rows.Count > 0 Then '''''''''''''''''1402
                If pishnahadi.Rows.Count > 0 Then
                    ' code_sarfasl is the prefix of the workbook file name: "Sha" when NoeMali is
                    ' 1 and empty when it is 3.
                    code_sarfasl = ""

                    If set_narmafzar.NoeMali = 1 Then
                        code_sarfasl = "Sha"
                    End If

                    ' The workbook path is set_data.buffer\ followed by the prefix, the salmali
                    ' and .xls; for example, NoeMali 1 with salmali 1403 reads Sha1403.xls. IMEX=1
                    ' reads mixed-type columns as text, and HDR=YES takes column names from the
                    ' first sheet row.
                    Dim path As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\" & code_sarfasl & set_data.salmali.ToString & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"


                    Dim tbl_hesab_get As New DataTable
                    Dim tbl_hesab_set As New DataTable
                    ' tbl_hesab_get holds the code_hasab rows of code_sal_magabl and tbl_hesab_set
                    ' those of code_sal_gabl, both limited to CodeGDaramad and the current unit.
                    ' They turn the sheet's code_h00 and code_h01 values into five-part account
                    ' codes.
                    tbl_hesab_get = objDbfunctions.FunQry("select * from code_hasab  where code_g=" & CodeGDaramad & " and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    tbl_hesab_set = objDbfunctions.FunQry("select * from code_hasab  where code_g=" & CodeGDaramad & "  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

                    Dim tbl1 As New DataTable

                    ' Fill opens the workbook itself. If the file or the hesab sheet is missing,
                    ' the exception is outside every inner Try and reaches the outer Catch, so no
                    ' row is saved and dg_show is not called.
                    Dim OleDB_adepter1 As New OleDbDataAdapter("Select * From [hesab$] where code_g=" & CodeGDaramad & " ", path)
                    OleDB_adepter1.Fill(tbl1)
                    ' When the hesab sheet has no rows for CodeGDaramad, the loop is skipped and
                    ' every row keeps the values read from the view.
                    If tbl1.Rows.Count > 0 Then
                        ' For each row, its code_h_t2 selects the sheet rows with that code_h02.
                        ' The first block builds an OR filter from their code_h00 values and
                        ' computes the two sanad values of year code_sal_magabl. The second block
                        ' does the same from code_h01 for the budget sum and the sanad value of
                        ' year code_sal_gabl.
                        For i As Integer = 0 To pishnahadi.Rows.Count - 1
                            Try
                                Dim tbl11 As New DataTable
                                ' tbl11 refers to the same table as tbl1, so the filter is really
                                ' set on tbl1's DefaultView, and clearing it first replaces the
                                ' previous row's filter. The totals row has an empty code, which
                                ' leaves " code_h02=" incomplete. Setting that filter throws, and
                                ' the Catch of this iteration leaves the totals row unchanged.
                                tbl11 = tbl1
                                tbl11.DefaultView.RowFilter = ""
                                tbl11.DefaultView.RowFilter = " code_h02=" & pishnahadi.Rows(i)(0).ToString.Trim
                                ' Rows that no sheet row maps are left with their view values.
                                If tbl11.DefaultView.Count > 0 Then
                                    Try
                                        Dim srch As String = ""
                                        For j = 0 To tbl11.DefaultView.Count - 1
                                            Dim tbl_hesab_set1 As New DataTable
                                            tbl_hesab_set1 = tbl_hesab_get
                                            ' Sheet rows with a blank code_h00 add nothing. For a
                                            ' non-blank one, only the first code_hasab match
                                            ' (DefaultView(0)) is used; its five codes, passed
                                            ' through Val, form one parenthesised term, and later
                                            ' terms are joined with or. Example: matches
                                            ' (5,1,2,0,0) and (5,1,3,0,0) give "( code_g='5' and
                                            ' code_k='1' and code_m='2' ... ) or ( ... code_m='3'
                                            ' ... )".
                                            If tbl11.DefaultView(j)("code_h00").ToString.Trim <> "" Then
                                                tbl_hesab_get.DefaultView.RowFilter = " code_h=" & tbl11.DefaultView(j)("code_h00").ToString.Trim & ""
                                                If tbl_hesab_get.DefaultView.Count > 0 Then



                                                    If srch = "" Then
                                                        srch = " ( code_g='" & Val(tbl_hesab_get.DefaultView(0)("code_g").ToString.Trim) & "' and  code_k='" & Val(tbl_hesab_get.DefaultView(0)("code_k").ToString.Trim) & "' and  code_m='" & Val(tbl_hesab_get.DefaultView(0)("code_m").ToString.Trim) & "' and  code_t='" & Val(tbl_hesab_get.DefaultView(0)("code_t").ToString.Trim) & "' and  code_t2='" & Val(tbl_hesab_get.DefaultView(0)("code_t2").ToString.Trim) & "')  "


                                                    Else
                                                        srch = srch & " or  ( code_g='" & Val(tbl_hesab_get.DefaultView(0)("code_g").ToString.Trim) & "' and  code_k='" & Val(tbl_hesab_get.DefaultView(0)("code_k").ToString.Trim) & "' and  code_m='" & Val(tbl_hesab_get.DefaultView(0)("code_m").ToString.Trim) & "' and  code_t='" & Val(tbl_hesab_get.DefaultView(0)("code_t").ToString.Trim) & "' and  code_t2='" & Val(tbl_hesab_get.DefaultView(0)("code_t2").ToString.Trim) & "')  "


                                                    End If
                                                End If
                                            End If
                                        Next
                                        ' hasTerms is captured before srch is wrapped, because the
                                        ' wrapped text is never empty. When no term was built,
                                        ' both sanad queries are skipped and the row keeps its
                                        ' values from the view.
                                        Dim hasTerms As Boolean = (srch <> "")
                                        srch = " and (" & srch & " ) "
                                        ' Runs only when at least one sheet row added a term to
                                        ' srch in the loop above.
                                        If hasTerms Then
                                            ' This query takes the net of mab_bas minus mab_bad
                                            ' over the matching sanad entries of year
                                            ' code_sal_magabl, excluding noe '1' and '2', divides
                                            ' it by TagsimArgam and rounds it. An aggregate
                                            ' without GROUP BY returns one row even when nothing
                                            ' matches, with NULL, which Val turns into 0.
                                            ' Math.Round rounds halves to even: with TagsimArgam
                                            ' at 1000, 7500 gives 8 and 6500 gives 6.
                                            tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='" & CodeGDaramad & "'  " & srch & "  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                            If tb_mab_bas_.Rows.Count > 0 Then
                                                pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                            Else
                                                pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl") = 0

                                            End If
                                            ' This is the same net, limited to date_s after
                                            ' (salmali − 2)/09/30. Dates are compared as text, so
                                            ' for salmali 1403 the bound is '1401/09/30' and
                                            ' '1401/10/05' qualifies; this relies on zero-padded
                                            ' yyyy/mm/dd strings.
                                            tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='" & CodeGDaramad & "'   " & srch & "       and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                            If tb_mab_bas_.Rows.Count > 0 Then
                                                pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                            Else
                                                pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord") = 0

                                            End If
                                        End If
                                    Catch ex As Exception
                                        ' An exception anywhere in the first block zeroes only the
                                        ' two values that block owns. The second block below is
                                        ' independent and still runs.
                                        pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl") = 0
                                        pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord") = 0
                                    End Try

                                    Try
                                        Dim srch1 As String = ""
                                        For j = 0 To tbl11.DefaultView.Count - 1

                                            Dim tbl_hesab_set1 As New DataTable
                                            tbl_hesab_set1 = tbl_hesab_set
                                            ' The terms are built the same way as above, but from
                                            ' code_h01 resolved through tbl_hesab_set, which holds
                                            ' the code_hasab rows of code_sal_gabl.
                                            If tbl11.DefaultView(j)("code_h01").ToString.Trim <> "" Then
                                                tbl_hesab_set.DefaultView.RowFilter = " code_h=" & tbl11.DefaultView(j)("code_h01").ToString.Trim & ""
                                                If tbl_hesab_set.DefaultView.Count > 0 Then

                                                    If srch1 = "" Then
                                                        srch1 = " ( code_g='" & Val(tbl_hesab_set.DefaultView(0)("code_g").ToString.Trim) & "' and  code_k='" & Val(tbl_hesab_set.DefaultView(0)("code_k").ToString.Trim) & "' and  code_m='" & Val(tbl_hesab_set.DefaultView(0)("code_m").ToString.Trim) & "' and  code_t='" & Val(tbl_hesab_set.DefaultView(0)("code_t").ToString.Trim) & "' and  code_t2='" & Val(tbl_hesab_set.DefaultView(0)("code_t2").ToString.Trim) & "')  "


                                                    Else
                                                        srch1 = srch1 & " or  ( code_g='" & Val(tbl_hesab_set.DefaultView(0)("code_g").ToString.Trim) & "' and  code_k='" & Val(tbl_hesab_set.DefaultView(0)("code_k").ToString.Trim) & "' and  code_m='" & Val(tbl_hesab_set.DefaultView(0)("code_m").ToString.Trim) & "' and  code_t='" & Val(tbl_hesab_set.DefaultView(0)("code_t").ToString.Trim) & "' and  code_t2='" & Val(tbl_hesab_set.DefaultView(0)("code_t2").ToString.Trim) & "')  "

                                                    End If
                                                End If

                                            End If
                                        Next

                                        Dim hasTerms1 As Boolean = (srch1 <> "")
                                        srch1 = " and (" & srch1 & " ) "
                                        If hasTerms1 Then
                                            ' This sums the column named by mab_noe for year
                                            ' code_sal_gabl and applies the mokhraj and mokhraj1
                                            ' scaling in SQL. The result is stored as returned,
                                            ' without the TagsimArgam division applied to the
                                            ' sanad values.
                                            tb_mab_bas_ = objDbfunctions.FunQry(" select  Round(sum(" & mab_noe & ") / " & mokhraj & ",0) *  " & mokhraj1 & "   from budje_pishnahadi_daramad  where    code_g='" & CodeGDaramad & "'   " & srch1 & "    and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                            If tb_mab_bas_.Rows.Count > 0 Then
                                                pishnahadi.Rows(i).Item("mab_p_b_m_dore_gabl") = Val(tb_mab_bas_.Rows(0)(0).ToString)
                                            Else
                                                pishnahadi.Rows(i).Item("mab_p_b_m_dore_gabl") = 0

                                            End If

                                            ' This is the sanad net of year code_sal_gabl dated
                                            ' before (salmali − 1)/10/01; for salmali 1403 that is
                                            ' date_s < '1402/10/01'.
                                            tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='" & CodeGDaramad & "'    " & srch1 & "   and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                            If tb_mab_bas_.Rows.Count > 0 Then
                                                pishnahadi.Rows(i).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                            Else
                                                pishnahadi.Rows(i).Item("mab_p_v_g_noh_mabna_baravord") = 0

                                            End If
                                        End If
                                    Catch ex As Exception
                                        ' A failure in the second block zeroes only its own two
                                        ' values.
                                        pishnahadi.Rows(i).Item("mab_p_b_m_dore_gabl") = 0
                                        pishnahadi.Rows(i).Item("mab_p_v_g_noh_mabna_baravord") = 0
                                    End Try


                                End If
                            Catch ex As Exception

                            End Try


                        Next
                    End If

                End If
            End If

            ' This branch is for NoeMali 1 in 1401. A row matched by Coding99 is skipped for the
            ' two code_sal_magabl values in the first pass, and the second pass rebuilds those
            ' values only for rows named in the sheet's column 13.
            If set_narmafzar.NoeMali = 1 And set_data.salmali = 1401 And tb_mab_bas_.Rows.Count > 0 Then  ''''1401
                If pishnahadi.Rows.Count > 0 Then

                    Dim i As Integer
                    Dim kol As String


                    ' The workbook name here is the fixed Sha1400.xls in set_data.buffer rather
                    ' than one built from salmali, and only sheet rows with code_g=7 are read.
                    Dim path As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\Sha1400.xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
                    Dim tbl_1_99 As New DataTable
                    Dim OleDB_99_adepter1 As New OleDbDataAdapter("Select * From [Coding99$] where code_g=7 ", path)
                    OleDB_99_adepter1.Fill(tbl_1_99)


                    For i = 0 To pishnahadi.Rows.Count - 1
                        Dim j As Integer = 0
                        If pishnahadi.Rows.Count > 0 Then
                            Dim ok As Integer = 0
                            If tbl_1_99.Rows.Count > 0 Then
                                For j = 0 To tbl_1_99.Rows.Count - 1

                                    ' A sheet row matches when its column 0 is 7 and either its
                                    ' column 6 equals the row's code_h_t2 (compared as text) or
                                    ' all five codes are equal after Val. ok only records that at
                                    ' least one match exists; later matches do not change it.
                                    If Val(tbl_1_99.Rows(j)(0).ToString) = 7 And (pishnahadi.Rows(i)(0).ToString.Trim = tbl_1_99.Rows(j)(6).ToString.Trim Or (Val(pishnahadi.Rows(i)("code_g").ToString.Trim) = Val(tbl_1_99.Rows(j)("code_g").ToString.Trim) And Val(pishnahadi.Rows(i)("code_k").ToString.Trim) = Val(tbl_1_99.Rows(j)("code_k").ToString.Trim) And Val(pishnahadi.Rows(i)("code_m").ToString.Trim) = Val(tbl_1_99.Rows(j)("code_m").ToString.Trim) And Val(pishnahadi.Rows(i)("code_t").ToString.Trim) = Val(tbl_1_99.Rows(j)("code_t").ToString.Trim) And Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) = Val(tbl_1_99.Rows(j)("code_t2").ToString.Trim))) Then
                                        ok = 1
                                    End If

                                Next


                            End If
                            ' An unmatched row takes both sanad values directly from its own five
                            ' codes in year code_sal_magabl. Unlike the 1402 branch, an empty
                            ' result leaves the current value in place instead of setting 0.
                            If ok = 0 Then
                                tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='7' and code_g='" & Val(pishnahadi.Rows(i)("code_g").ToString.Trim) & "' and  code_k='" & Val(pishnahadi.Rows(i)("code_k").ToString.Trim) & "' and  code_m='" & Val(pishnahadi.Rows(i)("code_m").ToString.Trim) & "' and  code_t='" & Val(pishnahadi.Rows(i)("code_t").ToString.Trim) & "' and  code_t2='" & Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) & "'   and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                End If
                                tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='7'  and code_g='" & Val(pishnahadi.Rows(i)("code_g").ToString.Trim) & "' and  code_k='" & Val(pishnahadi.Rows(i)("code_k").ToString.Trim) & "' and  code_m='" & Val(pishnahadi.Rows(i)("code_m").ToString.Trim) & "' and  code_t='" & Val(pishnahadi.Rows(i)("code_t").ToString.Trim) & "' and  code_t2='" & Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) & "'     and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                End If

                            End If
                            If pishnahadi.Rows(i)(0).ToString.Trim = "110207" Then
                                kol = ""
                            End If
                            ' ok3 is set to 0 just before the test, so for every row here the
                            ' mab_boje_m budget sum and the code_sal_gabl sanad value are computed
                            ' from the row's own codes.
                            Dim ok3 As Integer = 0
                            If ok3 = 0 Then
                                tb_mab_bas_ = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & mokhraj & ",0) *  " & mokhraj1 & "   from budje_pishnahadi_daramad  where    code_g='7'  and code_g='" & Val(pishnahadi.Rows(i)("code_g").ToString.Trim) & "' and  code_k='" & Val(pishnahadi.Rows(i)("code_k").ToString.Trim) & "' and  code_m='" & Val(pishnahadi.Rows(i)("code_m").ToString.Trim) & "' and  code_t='" & Val(pishnahadi.Rows(i)("code_t").ToString.Trim) & "' and  code_t2='" & Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) & "'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(i).Item("mab_p_b_m_dore_gabl") = Val(tb_mab_bas_.Rows(0)(0).ToString)
                                End If
                                tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='7'  and code_g='" & Val(pishnahadi.Rows(i)("code_g").ToString.Trim) & "' and  code_k='" & Val(pishnahadi.Rows(i)("code_k").ToString.Trim) & "' and  code_m='" & Val(pishnahadi.Rows(i)("code_m").ToString.Trim) & "' and  code_t='" & Val(pishnahadi.Rows(i)("code_t").ToString.Trim) & "' and  code_t2='" & Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) & "'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                If tb_mab_bas_.Rows.Count > 0 Then

                                    pishnahadi.Rows(i).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                End If
                            End If

                        End If
                    Next

                    ' In the second pass, every sheet row whose column 13 equals the row's
                    ' code_h_t2 contributes. The first such match zeroes the two code_sal_magabl
                    ' values, and each match then adds the rounded sanad net for the sheet row's
                    ' codes in columns 0 to 4. Rounding happens per sheet row: with TagsimArgam at
                    ' 1000, nets of 1400 and 1400 add up to 1 + 1 = 2, not 3.
                    For i = 0 To pishnahadi.Rows.Count - 1
                        Dim ok4 As Integer = 0
                        If tbl_1_99.Rows.Count > 0 Then
                            For j = 0 To tbl_1_99.Rows.Count - 1
                                If pishnahadi.Rows(i)(0).ToString.Trim = tbl_1_99.Rows(j)(13).ToString.Trim Then
                                    If ok4 = 0 Then
                                        pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl") = 0
                                        pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord") = 0
                                        ok4 = 1
                                    End If
                                    tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='7' and code_g='" & Val(tbl_1_99.Rows(j)(0).ToString.Trim) & "' and  code_k='" & Val(tbl_1_99.Rows(j)(1).ToString.Trim) & "' and  code_m='" & Val(tbl_1_99.Rows(j)(2).ToString.Trim) & "' and  code_t='" & Val(tbl_1_99.Rows(j)(3).ToString.Trim) & "' and  code_t2='" & Val(tbl_1_99.Rows(j)(4).ToString.Trim) & "'   and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                    If tb_mab_bas_.Rows.Count > 0 Then
                                        ' The existing value is read back through Val, so a DBNull
                                        ' or empty cell counts as 0 before the addition.
                                        pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl") = Val(pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl").ToString) + Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                    End If
                                    tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='7'  and code_g='" & Val(tbl_1_99.Rows(j)(0).ToString.Trim) & "' and  code_k='" & Val(tbl_1_99.Rows(j)(1).ToString.Trim) & "' and  code_m='" & Val(tbl_1_99.Rows(j)(2).ToString.Trim) & "' and  code_t='" & Val(tbl_1_99.Rows(j)(3).ToString.Trim) & "' and  code_t2='" & Val(tbl_1_99.Rows(j)(4).ToString.Trim) & "'     and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                    If tb_mab_bas_.Rows.Count > 0 Then
                                        pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord") = Val(pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord").ToString) + Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                    End If
                                End If
                            Next
                        End If
                        ok4 = 0
                    Next

                End If




            End If

            '''''''''1400

            If set_narmafzar.NoeMali = 1 And set_data.salmali = 1400 And tb_mab_bas_.Rows.Count > 0 Then
                ' This branch is for NoeMali 1 in 1400 and uses two sheets of the same workbook.
                ' Coding98 decides the code_sal_magabl sanad values and Coding99 the code_sal_gabl
                ' budget and sanad values, each with the same match rule as in 1401.
                If pishnahadi.Rows.Count > 0 Then
                    Dim i As Integer
                    Dim kol As String

                    Dim path As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\Sha1400.xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
                    Dim tbl_1_98 As New DataTable
                    Dim OleDB_98_adepter1 As New OleDbDataAdapter("Select * From [Coding98$] where code_g=7 ", path)
                    OleDB_98_adepter1.Fill(tbl_1_98)
                    Dim tbl_1_99 As New DataTable
                    Dim OleDB_99_adepter1 As New OleDbDataAdapter("Select * From [Coding99$] where code_g=7 ", path)
                    OleDB_99_adepter1.Fill(tbl_1_99)

                    For i = 0 To pishnahadi.Rows.Count - 1
                        Dim j As Integer = 0
                        If pishnahadi.Rows.Count > 0 Then
                            Dim ok As Integer = 0
                            If tbl_1_98.Rows.Count > 0 Then
                                For j = 0 To tbl_1_98.Rows.Count - 1

                                    ' Matching against Coding98 decides only the first pair,
                                    ' mab_p_v_g_dore_gabl and mab_p_v_g_sa_mabna_baravord.
                                    If Val(tbl_1_98.Rows(j)(0).ToString) = 7 And (pishnahadi.Rows(i)(0).ToString.Trim = tbl_1_98.Rows(j)(6).ToString.Trim Or (Val(pishnahadi.Rows(i)("code_g").ToString.Trim) = Val(tbl_1_98.Rows(j)("code_g").ToString.Trim) And Val(pishnahadi.Rows(i)("code_k").ToString.Trim) = Val(tbl_1_98.Rows(j)("code_k").ToString.Trim) And Val(pishnahadi.Rows(i)("code_m").ToString.Trim) = Val(tbl_1_98.Rows(j)("code_m").ToString.Trim) And Val(pishnahadi.Rows(i)("code_t").ToString.Trim) = Val(tbl_1_98.Rows(j)("code_t").ToString.Trim) And Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) = Val(tbl_1_98.Rows(j)("code_t2").ToString.Trim))) Then
                                        ok = 1
                                    End If

                                Next


                            End If
                            If ok = 0 Then
                                tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='7' and code_g='" & Val(pishnahadi.Rows(i)("code_g").ToString.Trim) & "' and  code_k='" & Val(pishnahadi.Rows(i)("code_k").ToString.Trim) & "' and  code_m='" & Val(pishnahadi.Rows(i)("code_m").ToString.Trim) & "' and  code_t='" & Val(pishnahadi.Rows(i)("code_t").ToString.Trim) & "' and  code_t2='" & Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) & "'   and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                End If
                                tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='7'  and code_g='" & Val(pishnahadi.Rows(i)("code_g").ToString.Trim) & "' and  code_k='" & Val(pishnahadi.Rows(i)("code_k").ToString.Trim) & "' and  code_m='" & Val(pishnahadi.Rows(i)("code_m").ToString.Trim) & "' and  code_t='" & Val(pishnahadi.Rows(i)("code_t").ToString.Trim) & "' and  code_t2='" & Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) & "'     and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                End If

                            End If
                            If pishnahadi.Rows(i)(0).ToString.Trim = "110207" Then
                                kol = ""
                            End If
                            Dim ok3 As Integer = 0
                            If tbl_1_99.Rows.Count > 0 Then
                                For j = 0 To tbl_1_99.Rows.Count - 1

                                    ' Matching against Coding99 decides the second pair, so a row
                                    ' can be mapped for one pair and computed directly for the
                                    ' other.
                                    If Val(tbl_1_99.Rows(j)(0).ToString) = 7 And (pishnahadi.Rows(i)(0).ToString.Trim = tbl_1_99.Rows(j)(6).ToString.Trim Or (Val(pishnahadi.Rows(i)("code_g").ToString.Trim) = Val(tbl_1_99.Rows(j)("code_g").ToString.Trim) And Val(pishnahadi.Rows(i)("code_k").ToString.Trim) = Val(tbl_1_99.Rows(j)("code_k").ToString.Trim) And Val(pishnahadi.Rows(i)("code_m").ToString.Trim) = Val(tbl_1_99.Rows(j)("code_m").ToString.Trim) And Val(pishnahadi.Rows(i)("code_t").ToString.Trim) = Val(tbl_1_99.Rows(j)("code_t").ToString.Trim) And Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) = Val(tbl_1_99.Rows(j)("code_t2").ToString.Trim))) Then
                                        ok3 = 1
                                    End If

                                Next


                            End If
                            ' Only rows with no Coding99 match get the mab_boje_m budget sum and
                            ' the code_sal_gabl sanad value from their own codes.
                            If ok3 = 0 Then
                                tb_mab_bas_ = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & mokhraj & ",0) *  " & mokhraj1 & "   from budje_pishnahadi_daramad  where    code_g='7'  and code_g='" & Val(pishnahadi.Rows(i)("code_g").ToString.Trim) & "' and  code_k='" & Val(pishnahadi.Rows(i)("code_k").ToString.Trim) & "' and  code_m='" & Val(pishnahadi.Rows(i)("code_m").ToString.Trim) & "' and  code_t='" & Val(pishnahadi.Rows(i)("code_t").ToString.Trim) & "' and  code_t2='" & Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) & "'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(i).Item("mab_p_b_m_dore_gabl") = Val(tb_mab_bas_.Rows(0)(0).ToString)
                                End If
                                tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='7'  and code_g='" & Val(pishnahadi.Rows(i)("code_g").ToString.Trim) & "' and  code_k='" & Val(pishnahadi.Rows(i)("code_k").ToString.Trim) & "' and  code_m='" & Val(pishnahadi.Rows(i)("code_m").ToString.Trim) & "' and  code_t='" & Val(pishnahadi.Rows(i)("code_t").ToString.Trim) & "' and  code_t2='" & Val(pishnahadi.Rows(i)("code_t2").ToString.Trim) & "'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(i).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                End If
                            End If

                        End If
                    Next

                    ' The second pass runs in two halves. Coding98 mappings in column 13 rebuild
                    ' the two code_sal_magabl values; ok4 is then cleared, and Coding99 mappings
                    ' rebuild mab_p_b_m_dore_gabl and mab_p_v_g_noh_mabna_baravord. Each half
                    ' zeroes its pair only on its own first match, so a row mapped by only one
                    ' sheet keeps the other pair from the first pass.
                    For i = 0 To pishnahadi.Rows.Count - 1
                        Dim ok4 As Integer = 0
                        If tbl_1_98.Rows.Count > 0 Then
                            For j = 0 To tbl_1_98.Rows.Count - 1
                                If pishnahadi.Rows(i)(0).ToString.Trim = tbl_1_98.Rows(j)(13).ToString.Trim Then
                                    If ok4 = 0 Then
                                        pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl") = 0
                                        pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord") = 0
                                        ok4 = 1
                                    End If
                                    tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='7' and code_g='" & Val(tbl_1_98.Rows(j)(0).ToString.Trim) & "' and  code_k='" & Val(tbl_1_98.Rows(j)(1).ToString.Trim) & "' and  code_m='" & Val(tbl_1_98.Rows(j)(2).ToString.Trim) & "' and  code_t='" & Val(tbl_1_98.Rows(j)(3).ToString.Trim) & "' and  code_t2='" & Val(tbl_1_98.Rows(j)(4).ToString.Trim) & "'   and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                    If tb_mab_bas_.Rows.Count > 0 Then
                                        pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl") = Val(pishnahadi.Rows(i).Item("mab_p_v_g_dore_gabl").ToString) + Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                    End If
                                    tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='7'  and code_g='" & Val(tbl_1_98.Rows(j)(0).ToString.Trim) & "' and  code_k='" & Val(tbl_1_98.Rows(j)(1).ToString.Trim) & "' and  code_m='" & Val(tbl_1_98.Rows(j)(2).ToString.Trim) & "' and  code_t='" & Val(tbl_1_98.Rows(j)(3).ToString.Trim) & "' and  code_t2='" & Val(tbl_1_98.Rows(j)(4).ToString.Trim) & "'     and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                    If tb_mab_bas_.Rows.Count > 0 Then
                                        pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord") = Val(pishnahadi.Rows(i).Item("mab_p_v_g_sa_mabna_baravord").ToString) + Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                    End If
                                End If
                            Next
                        End If
                        ok4 = 0
                        If tbl_1_99.Rows.Count > 0 Then
                            For j = 0 To tbl_1_99.Rows.Count - 1
                                If pishnahadi.Rows(i)(0).ToString.Trim = tbl_1_99.Rows(j)(13).ToString.Trim Then
                                    If ok4 = 0 Then
                                        pishnahadi.Rows(i).Item("mab_p_b_m_dore_gabl") = 0
                                        pishnahadi.Rows(i).Item("mab_p_v_g_noh_mabna_baravord") = 0
                                        ok4 = 1
                                    End If
                                    tb_mab_bas_ = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & mokhraj & ",0) *  " & mokhraj1 & "   from budje_pishnahadi_daramad  where    code_g='7'  and code_g='" & Val(tbl_1_99.Rows(j)(0).ToString.Trim) & "' and  code_k='" & Val(tbl_1_99.Rows(j)(1).ToString.Trim) & "' and  code_m='" & Val(tbl_1_99.Rows(j)(2).ToString.Trim) & "' and  code_t='" & Val(tbl_1_99.Rows(j)(3).ToString.Trim) & "' and  code_t2='" & Val(tbl_1_99.Rows(j)(4).ToString.Trim) & "'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                    If tb_mab_bas_.Rows.Count > 0 Then
                                        ' The budget sums are added as returned, since they are
                                        ' already scaled in SQL and not divided by TagsimArgam.
                                        pishnahadi.Rows(i).Item("mab_p_b_m_dore_gabl") = Val(pishnahadi.Rows(i).Item("mab_p_b_m_dore_gabl").ToString) + Val(tb_mab_bas_.Rows(0)(0).ToString)
                                    End If
                                    tb_mab_bas_ = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='7'  and code_g='" & Val(tbl_1_99.Rows(j)(0).ToString.Trim) & "' and  code_k='" & Val(tbl_1_99.Rows(j)(1).ToString.Trim) & "' and  code_m='" & Val(tbl_1_99.Rows(j)(2).ToString.Trim) & "' and  code_t='" & Val(tbl_1_99.Rows(j)(3).ToString.Trim) & "' and  code_t2='" & Val(tbl_1_99.Rows(j)(4).ToString.Trim) & "'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                    If tb_mab_bas_.Rows.Count > 0 Then
                                        pishnahadi.Rows(i).Item("mab_p_v_g_noh_mabna_baravord") = Val(pishnahadi.Rows(i).Item("mab_p_v_g_noh_mabna_baravord").ToString) + Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                    End If
                                End If
                            Next
                        End If
                    Next

                End If



            End If
            ''''''''1399
            If set_narmafzar.NoeMali = 1 And set_data.salmali = 1399 And tb_mab_bas_.Rows.Count > 0 Then


                ' The 1399 branch reads sheet daramad of Sha139998.xls. Its code99, code98 and
                ' code97 columns tie one current code to two other codes, and code98 and code97 go
                ' to SQL as parameters through QryCodeH.
                Dim path As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\Sha139998.xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"

                Dim OleDB_adepter_modol As New DataTable

                Dim OleDB_modol_adepter1 As New OleDbDataAdapter("Select * From [daramad$]", path)

                OleDB_modol_adepter1.Fill(OleDB_adepter_modol)
                ' This runs only when both the sheet and the row list have rows. Every sheet row
                ' is compared with every pishnahadi row, so the work grows with sheet rows times
                ' rows.
                If OleDB_adepter_modol.Rows.Count > 0 And pishnahadi.Rows.Count > 0 Then
                    Dim j As Integer = 0

                    Dim i As Integer = 0
                    Dim tb_mosavab1398 As Integer
                    For i = 0 To OleDB_adepter_modol.Rows.Count - 1
                        For j = 0 To pishnahadi.Rows.Count - 1

                            ' Rows are matched by column 0 (code_h_t2) against code99. The four
                            ' values are added to what the row already holds, so the row's view
                            ' values are the starting point, and several sheet rows with the same
                            ' code99 accumulate.
                            If pishnahadi.Rows(j)(0).ToString.Trim = OleDB_adepter_modol.Rows(i)("code99").ToString.Trim Then
                                If pishnahadi.Rows(j)(0).ToString.Trim = "220100" Then
                                    tb_mosavab1398 = 0
                                End If
                                '''''''''''''''1398
                                tb_mab_bas_ = QryCodeH("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and code_g=7  and  (code_h=@code98  or code_h=@code97)    and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", OleDB_adepter_modol.Rows(i)("code98").ToString.Trim, OleDB_adepter_modol.Rows(i)("code97").ToString.Trim)
                                ' The query just above nets the sanad entries of year
                                ' code_sal_magabl with code_g=7 whose code_h equals either code98
                                ' or code97. QryCodeH returns an empty table on failure, so a
                                ' failed query adds nothing.
                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(j).Item("mab_p_v_g_dore_gabl") = Val(pishnahadi.Rows(j).Item("mab_p_v_g_dore_gabl").ToString) + Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                End If

                                ' The approved amounts of all rows for code98 and code97 are
                                ' summed and added.
                                tb_mab_bas_ = QryCodeH("select  Round(sum(mab_boje_m) / " & mokhraj & ",0) *  " & mokhraj1 & "    from budje_pishnahadi_daramad_show where    (code_h_t2=@code98  or  code_h_t2=@code97)    and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", OleDB_adepter_modol.Rows(i)("code98").ToString.Trim, OleDB_adepter_modol.Rows(i)("code97").ToString.Trim)

                                ' This budget sum is already scaled in SQL by mokhraj and mokhraj1
                                ' and is added without the TagsimArgam division.
                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(pishnahadi.Rows(j).Item("mab_p_b_m_dore_gabl").ToString) + Val(tb_mab_bas_.Rows(0)(0).ToString)
                                End If
                                ''''''''''1398
                                tb_mab_bas_ = QryCodeH("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and code_g=7  and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and    (code_h=@code98  or code_h=@code97)    and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", OleDB_adepter_modol.Rows(i)("code98").ToString.Trim, OleDB_adepter_modol.Rows(i)("code97").ToString.Trim)


                                ' The lower date_s bound is the same as in the other branches,
                                ' applied here to the code_h matches; for 1399 the bound is
                                ' '1397/09/30'.
                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Val(pishnahadi.Rows(j).Item("mab_p_v_g_sa_mabna_baravord").ToString) + Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                End If
                                tb_mab_bas_ = QryCodeH("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and code_g=7  and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and    (code_h=@code98  or code_h=@code97)    and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", OleDB_adepter_modol.Rows(i)("code98").ToString.Trim, OleDB_adepter_modol.Rows(i)("code97").ToString.Trim)


                                ' The code_sal_gabl value counts only entries dated before
                                ' (salmali − 1)/10/01; for 1399 that is '1398/10/01'.
                                If tb_mab_bas_.Rows.Count > 0 Then
                                    pishnahadi.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Val(pishnahadi.Rows(j).Item("mab_p_v_g_noh_mabna_baravord").ToString) + Math.Round(Val(tb_mab_bas_.Rows(0)(0).ToString) / TagsimArgam)
                                End If
                                ''''''''''1398


                            End If
                        Next
                    Next
                End If
            End If
            ' In the write-back, each detail row is saved under its five codes for the current
            ' unit and set_data.id_salmali. The totals row (noe '2') is skipped, so its sums are
            ' never stored.
            If pishnahadi.Rows.Count > 0 Then



                For i = 0 To pishnahadi.Rows.Count - 1
                    If pishnahadi.Rows(i)("noe").ToString.Trim = "2" Then Continue For
                    Try


                        Dim tb_pishnahadi As New DataTable
                        ' The existence check builds its WHERE clause from Val of each code, so
                        ' the same numeric codes decide between insert and update.
                        tb_pishnahadi = objDbfunctions.FunQry(" select * from   budje_pishnahadi_daramad  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & _
                        " and code_g=" & Val(pishnahadi.Rows(i)("code_g").ToString) & _
                        "  and code_k=" & Val(pishnahadi.Rows(i)("code_k").ToString) & _
                        "  and code_m=" & Val(pishnahadi.Rows(i)("code_m").ToString) & _
                        "  and code_t=" & Val(pishnahadi.Rows(i)("code_t").ToString) & _
                        "  and code_t2=" & Val(pishnahadi.Rows(i)("code_t2").ToString), ClsFunction.DataType.DataTable)
                        Dim Command1 As New SqlCommand


                        Command1.Connection = ClsFunction.setcon()


                        ' With no stored row the code inserts the keys and the six amounts.
                        ' Otherwise it updates the stored row, with DateSabt written into the text
                        ' and the same six amounts bound after this If, so both statements share
                        ' those parameters.
                        If tb_pishnahadi.Rows.Count < 1 Then

                            Command1.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @mab_p_v_g_dore_gabl, @mab_p_b_m_dore_gabl, @mab_p_v_g_sa_mabna_baravord, @mab_p_v_g_noh_mabna_baravord, @mab_boje_p, @sahm_jari)"

                            Command1.CommandType = CommandType.Text
                            Command1.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                            Command1.Parameters.AddWithValue("@code_g", Val(pishnahadi.Rows(i)("code_g").ToString))
                            Command1.Parameters.AddWithValue("@code_k", Val(pishnahadi.Rows(i)("code_k").ToString))
                            Command1.Parameters.AddWithValue("@code_m", Val(pishnahadi.Rows(i)("code_m").ToString))
                            Command1.Parameters.AddWithValue("@code_t", Val(pishnahadi.Rows(i)("code_t").ToString))
                            Command1.Parameters.AddWithValue("@code_t2", Val(pishnahadi.Rows(i)("code_t2").ToString))

                            Command1.Parameters.AddWithValue("@code_a", set_data.code_a)
                            Command1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            Command1.Parameters.AddWithValue("@code_b", set_data.code_b)
                            Command1.Parameters.AddWithValue("@code_da", set_data.code_da)
                            Command1.Parameters.AddWithValue("@code_dy", set_data.code_dy)


                            Command1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        Else

                            Command1.CommandText = " update budje_pishnahadi_daramad set DateSabt='" & set_data.date_roze & "' ," & _
                "mab_p_v_g_dore_gabl=@mab_p_v_g_dore_gabl,mab_p_b_m_dore_gabl=@mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord=@mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord=@mab_p_v_g_noh_mabna_baravord,mab_boje_p=@mab_boje_p,sahm_jari=@sahm_jari  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & _
                        " and code_g=" & Val(pishnahadi.Rows(i)("code_g").ToString) & _
                        "  and code_k=" & Val(pishnahadi.Rows(i)("code_k").ToString) & _
                        "  and code_m=" & Val(pishnahadi.Rows(i)("code_m").ToString) & _
                        "  and code_t=" & Val(pishnahadi.Rows(i)("code_t").ToString) & _
                        "  and code_t2=" & Val(pishnahadi.Rows(i)("code_t2").ToString)



                            Command1.CommandType = CommandType.Text

                        End If
                        ' Val turns an empty or DBNull cell into 0. If the first amount parameter
                        ' cannot be added, it is bound as 0 instead.
                        Try
                            Command1.Parameters.AddWithValue("@mab_p_v_g_dore_gabl", Val(pishnahadi.Rows(i)("mab_p_v_g_dore_gabl").ToString))
                        Catch ex As Exception
                            Command1.Parameters.AddWithValue("@mab_p_v_g_dore_gabl", 0)

                        End Try

                        Command1.Parameters.AddWithValue("@mab_p_b_m_dore_gabl", Val(pishnahadi.Rows(i)("mab_p_b_m_dore_gabl").ToString))
                        Command1.Parameters.AddWithValue("@mab_p_v_g_sa_mabna_baravord", Val(pishnahadi.Rows(i)("mab_p_v_g_sa_mabna_baravord").ToString))
                        Command1.Parameters.AddWithValue("@mab_p_v_g_noh_mabna_baravord", Val(pishnahadi.Rows(i)("mab_p_v_g_noh_mabna_baravord").ToString))
                        Command1.Parameters.AddWithValue("@mab_boje_p", Val(pishnahadi.Rows(i)("mab_boje_p").ToString))

                        Command1.Parameters.AddWithValue("@sahm_jari", Val(pishnahadi.Rows(i)("sahm_jari").ToString))

                        ' A failed insert or update is swallowed, and the loop moves on to the
                        ' next row. The enclosing per-row Try also catches failures of the lookup,
                        ' so one bad row never stops the others.
                        Try
                            Command1.ExecuteNonQuery()

                        Catch ex As Exception

                        End Try
                    Catch ex As Exception

                    End Try

                Next
            End If
            ' dg_show runs once, after every detail row has been saved. An exception that reaches
            ' the outer Catch skips it.
            dg_show()








            ''''''''''''''''''''''''''''''''''''''''''''''


        Catch ex As Exception

        End Try

    End Sub

End Class
