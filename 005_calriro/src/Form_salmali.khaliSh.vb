Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_salmali

    ''' <summary>
    ''' Seeds a new fiscal year for one administration (code_a, code_sh, code_b, code_da, code_dy)
    ''' from the template tables. It does so only when that administration has no sal_mali row at
    ''' all. Which templates are used depends on NoeMali and on the codeing_p flag. No transaction
    ''' wraps the inserts, so each ExecuteNonQuery stands on its own. An exception outside the inner
    ''' Try blocks leaves every row inserted before it in place. Written from Miritor's
    ''' Form_salmali (the twin of this form); dtab is local so set_data.dtab (the user's rights row)
    ''' is left alone.
    ''' </summary>
    Private Sub sabt_khaliSh()
        Dim dtab As New DataTable
        Try
        Catch ex As Exception

        End Try
        ' The filter has no year column, so this runs only for an administration with no sal_mali
        ' row in any year. Nothing in this method writes sal_mali. Calling it again before a
        ' sal_mali row exists copies every template row a second time.
        dtab = objDbfunctions.FunQry("SELECT * from sal_mali   where  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' ", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            ' The codeing_p flag decides whether the ledger, detail, budget and default-account
            ' templates are copied.
            dtab = objDbfunctions.FunQry("SELECT codeing_p from show_dehyari   where  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' ", ClsFunction.DataType.DataTable)
            ' An administration with no show_dehyari row keeps the default True and gets the full
            ' chart.
            Dim hasabdari As Boolean = True
            If dtab.Rows.Count > 0 Then
                ' Only the first matching row counts, and its first column is read as the flag.
                hasabdari = dtab.Rows(0)(0)
            End If
            Dim dtab_g As New DataTable
            ' The suffix picks which template tables are read. The trailing space only separates
            ' the table name from the text that follows it in the query.
            Dim nofm As String = ""
            nofm = "sh "
            If NoeMali = 4 Then nofm = "mali "
            ' Types 3 and 4 both read groups from goroh_hasab_mali. Every other type reads
            ' goroh_hasab_sh.
            If NoeMali <> 3 Then
                dtab_g = objDbfunctions.FunQry("SELECT *  from goroh_hasab_" & nofm, ClsFunction.DataType.DataTable)
            Else
                dtab_g = objDbfunctions.FunQry("SELECT *  from goroh_hasab_mali", ClsFunction.DataType.DataTable)
            End If
            ' All template columns are read by position, with column 0 skipped. Reordering or
            ' adding columns in a template table shifts every value into the wrong target field.
            If dtab_g.Rows.Count > 0 Then
                For i = 0 To dtab_g.Rows.Count - 1
                    ' Types 1 and 5 get every group except codes 2 and 4. All other types get
                    ' every group. The code is compared after Val, so "2" and "2.0" are both
                    ' skipped.
                    If NoeMali = 1 Or NoeMali = 5 Then
                        If Val(dtab_g.Rows(i)(1).ToString) <> 2 And Val(dtab_g.Rows(i)(1).ToString) <> 4 Then
                            Dim cmd_ekhtina_check As New SqlClient.SqlCommand
                            cmd_ekhtina_check.Connection = ClsFunction.setcon()
                            cmd_ekhtina_check.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                            ' Val reads the leading number of the year box: "12x" gives 12, and
                            ' empty or non-numeric text gives 0. Whatever the box holds becomes
                            ' the year of every copied row.
                            cmd_ekhtina_check.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i)(1).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@name_g", Trim(dtab_g.Rows(i)(2).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@sharh", Trim(dtab_g.Rows(i)(3).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@noe_h", Trim(dtab_g.Rows(i)(4).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_h", Trim(dtab_g.Rows(i)(5).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_a", code_a)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_b", code_b)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_da", code_da)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd_ekhtina_check.ExecuteNonQuery()
                        End If
                    Else
                        Dim cmd_ekhtina_check As New SqlClient.SqlCommand
                        cmd_ekhtina_check.Connection = ClsFunction.setcon()
                        cmd_ekhtina_check.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd_ekhtina_check.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i)(1).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@name_g", Trim(dtab_g.Rows(i)(2).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@sharh", Trim(dtab_g.Rows(i)(3).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@noe_h", Trim(dtab_g.Rows(i)(4).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_h", Trim(dtab_g.Rows(i)(5).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_a", code_a)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_b", code_b)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_da", code_da)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_ekhtina_check.ExecuteNonQuery()
                    End If
                Next
            End If
            ' From here on, type 5 reads the shO templates for ledgers, detail accounts and budget
            ' lines, even though its groups came from the sh table above.
            If NoeMali = 5 Then nofm = "shO "
            ' This branch copies the chart below group level. The block after it covers
            ' codeing_p False, type 3 and type 4. Type 3 never gets ledger accounts, whatever the flag.
            If hasabdari = True And NoeMali <> 3 Then
                ' Ledgers are read in group, then ledger order. The sub-ledger and detail
                ' templates below are read in whatever order the server returns.
                dtab_g = objDbfunctions.FunQry("SELECT * from kol_hasab_" & nofm & "    order by code_g,code_k  ", ClsFunction.DataType.DataTable)
                If dtab_g.Rows.Count > 0 Then
                    For i = 0 To dtab_g.Rows.Count - 1
                        Dim cmd_ekhtina_check As New SqlClient.SqlCommand
                        cmd_ekhtina_check.Connection = ClsFunction.setcon()
                        cmd_ekhtina_check.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd_ekhtina_check.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i)(1).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_k", Val(dtab_g.Rows(i)(2).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@name_k", Trim(dtab_g.Rows(i)(3).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@mahiat_h", Trim(dtab_g.Rows(i)(4).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_h", Trim(dtab_g.Rows(i)(5).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@sharh", Trim(dtab_g.Rows(i)(6).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_a", code_a)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_b", code_b)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_da", code_da)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_ekhtina_check.ExecuteNonQuery()
                    Next
                End If
                dtab_g = objDbfunctions.FunQry("SELECT * from moein_hasab_" & nofm & "   ", ClsFunction.DataType.DataTable)
                If dtab_g.Rows.Count > 0 Then
                    For i = 0 To dtab_g.Rows.Count - 1
                        Dim cmd_ekhtina_check As New SqlClient.SqlCommand
                        cmd_ekhtina_check.Connection = ClsFunction.setcon()
                        cmd_ekhtina_check.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                        cmd_ekhtina_check.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i)(1).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_k", Val(dtab_g.Rows(i)(2).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_m", Val(dtab_g.Rows(i)(3).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@name_m", Trim(dtab_g.Rows(i)(4).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@maheat_h", Trim(dtab_g.Rows(i)(5).ToString))
                        ' g_fahal is passed as the raw cell value, not as text, so the column's
                        ' own type (and a DBNull) reaches the insert unchanged.
                        cmd_ekhtina_check.Parameters.AddWithValue("@g_fahal", dtab_g.Rows(i)(6))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_h", Trim(dtab_g.Rows(i)(7).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@sharh", Trim(dtab_g.Rows(i)(8).ToString))
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_a", code_a)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_b", code_b)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_da", code_da)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_dy", code_dy)
                        ' noe_vabaste and code_boje are read by name. Every moein, tafsili and
                        ' tafsili2 template must have these columns, or the copy stops with an
                        ' exception after the earlier tables are already written.
                        cmd_ekhtina_check.Parameters.AddWithValue("@noe_vabaste", dtab_g.Rows(i)("noe_vabaste").ToString)
                        cmd_ekhtina_check.Parameters.AddWithValue("@code_boje", Trim(dtab_g.Rows(i)("code_boje").ToString))
                        cmd_ekhtina_check.ExecuteNonQuery()
                    Next
                End If
                ' Type 4 stops after sub-ledgers. It gets no detail accounts, no budget shares, no
                ' budget lines and no pish_farz rows in this branch; the block after it writes them.
                If NoeMali <> 4 Then
                    dtab_g = objDbfunctions.FunQry("SELECT * from tafsili_hasab_" & nofm & "  ", ClsFunction.DataType.DataTable)
                    If dtab_g.Rows.Count > 0 Then
                        For i = 0 To dtab_g.Rows.Count - 1
                            Dim cmd_ekhtina_check As New SqlClient.SqlCommand
                            cmd_ekhtina_check.Connection = ClsFunction.setcon()
                            cmd_ekhtina_check.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                            cmd_ekhtina_check.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i)(1).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_k", Val(dtab_g.Rows(i)(2).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_m", Val(dtab_g.Rows(i)(3).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_t", Val(dtab_g.Rows(i)(4).ToString))

                            ' In tafsili the detail code sits in column 4 and the name in column
                            ' 5. In tafsili2 below, each of these moves one place right to make
                            ' room for code_t2.
                            cmd_ekhtina_check.Parameters.AddWithValue("@name_t", Trim(dtab_g.Rows(i)(5).ToString))

                            cmd_ekhtina_check.Parameters.AddWithValue("@sharh", Trim(dtab_g.Rows(i)(6).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@g_fahal", dtab_g.Rows(i)(7))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_h", Trim(dtab_g.Rows(i)(8).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@m_h", dtab_g.Rows(i)(9))
                            cmd_ekhtina_check.Parameters.AddWithValue("@maheat_h", Trim(dtab_g.Rows(i)(10).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_a", code_a)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_b", code_b)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_da", code_da)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_dy", code_dy)

                            cmd_ekhtina_check.Parameters.AddWithValue("@noe_vabaste", dtab_g.Rows(i)("noe_vabaste").ToString)

                            cmd_ekhtina_check.Parameters.AddWithValue("@code_boje", Trim(dtab_g.Rows(i)("code_boje").ToString))
                            cmd_ekhtina_check.ExecuteNonQuery()
                        Next
                    End If
                    ' The second detail level repeats the tafsili layout with code_t2 inserted at
                    ' column 5. Every later ordinal is one higher than in the copy above.
                    dtab_g = objDbfunctions.FunQry("SELECT * from tafsili_hasab2_" & nofm & " ", ClsFunction.DataType.DataTable)
                    If dtab_g.Rows.Count > 0 Then
                        For i = 0 To dtab_g.Rows.Count - 1
                            Dim cmd_ekhtina_check As New SqlClient.SqlCommand
                            cmd_ekhtina_check.Connection = ClsFunction.setcon()
                            cmd_ekhtina_check.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                            cmd_ekhtina_check.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i)(1).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_k", Val(dtab_g.Rows(i)(2).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_m", Val(dtab_g.Rows(i)(3).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_t", Val(dtab_g.Rows(i)(4).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_t2", Val(dtab_g.Rows(i)(5).ToString))

                            cmd_ekhtina_check.Parameters.AddWithValue("@name_t2", Trim(dtab_g.Rows(i)(6).ToString))

                            cmd_ekhtina_check.Parameters.AddWithValue("@sharh", Trim(dtab_g.Rows(i)(7).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@g_fahal", dtab_g.Rows(i)(8))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_h", Trim(dtab_g.Rows(i)(9).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@m_h", dtab_g.Rows(i)(10))
                            cmd_ekhtina_check.Parameters.AddWithValue("@maheat_h", Trim(dtab_g.Rows(i)(11).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_a", code_a)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_b", code_b)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_da", code_da)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_dy", code_dy)

                            cmd_ekhtina_check.Parameters.AddWithValue("@noe_vabaste", dtab_g.Rows(i)("noe_vabaste").ToString)

                            cmd_ekhtina_check.Parameters.AddWithValue("@code_boje", Trim(dtab_g.Rows(i)("code_boje").ToString))
                            cmd_ekhtina_check.ExecuteNonQuery()
                        Next
                    End If


                    ' Budget share templates exist only as _sh and _shO. Type 5 takes the shO set
                    ' and every other type reaching here takes the sh set.
                    If NoeMali <> 5 Then
                        dtab_g = objDbfunctions.FunQry("SELECT * from budje_pishnahadi_daramad_sh ", ClsFunction.DataType.DataTable)
                    Else
                        dtab_g = objDbfunctions.FunQry("SELECT * from budje_pishnahadi_daramad_shO ", ClsFunction.DataType.DataTable)
                    End If
                    If dtab_g.Rows.Count > 0 Then
                        For i = 0 To dtab_g.Rows.Count - 1
                            Dim cmd_ekhtina_check As New SqlClient.SqlCommand
                            cmd_ekhtina_check.Connection = ClsFunction.setcon()

                            cmd_ekhtina_check.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, sahm_jari,sahm_jari_m,sahm_jarie_motamem_p,sahm_jarie_motamem,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @sahm_jari,@sahm_jari_m,@sahm_jarie_motamem_p,@sahm_jarie_motamem,@DateSabt)"
                            cmd_ekhtina_check.CommandType = CommandType.Text
                            cmd_ekhtina_check.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i)(1).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_k", Val(dtab_g.Rows(i)(2).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_m", Val(dtab_g.Rows(i)(3).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_t", Val(dtab_g.Rows(i)(4).ToString))
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_t2", Val(dtab_g.Rows(i)(5).ToString))
                            ' Unlike every other insert here, these rows take the administration
                            ' codes from set_data rather than from the form's fields. The shares
                            ' belong to this administration only when the two hold the same codes.
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_a", set_data.code_a)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_b", set_data.code_b)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_da", set_data.code_da)
                            cmd_ekhtina_check.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                            ' Share values go through Trim and Val, so a NULL or blank share is
                            ' stored as 0. Text such as "12.5%" is stored as 12.5.
                            cmd_ekhtina_check.Parameters.AddWithValue("@sahm_jari", Val(Trim(dtab_g.Rows(i)("sahm_jari").ToString)))
                            cmd_ekhtina_check.Parameters.AddWithValue("@sahm_jari_m", Val(Trim(dtab_g.Rows(i)("sahm_jari_m").ToString)))
                            cmd_ekhtina_check.Parameters.AddWithValue("@sahm_jarie_motamem_p", Val(Trim(dtab_g.Rows(i)("sahm_jarie_motamem_p").ToString)))
                            cmd_ekhtina_check.Parameters.AddWithValue("@sahm_jarie_motamem", Val(Trim(dtab_g.Rows(i)("sahm_jarie_motamem").ToString)))
                            ' Each copied share is stamped with set_data.date_roze, not with a
                            ' date from the template.
                            cmd_ekhtina_check.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                            ' A failing share row is dropped silently and the loop goes on, so the
                            ' year can start with only part of the shares.
                            Try
                                cmd_ekhtina_check.ExecuteNonQuery()
                            Catch ex As Exception

                            End Try
                        Next
                    End If
                    ' One Try covers the whole budget-line copy. The first failing row ends the
                    ' copy, keeps the rows already inserted and goes on to the default accounts.
                    Try
                        'sabte boje a dar salmali
                        If NoeMali <> 5 Then
                            dtab_g = objDbfunctions.FunQry("SELECT * from boje_a   ", ClsFunction.DataType.DataTable)
                        Else
                            dtab_g = objDbfunctions.FunQry("SELECT * from boje_aSho   ", ClsFunction.DataType.DataTable)
                        End If
                        If dtab_g.Rows.Count > 0 Then
                            For i = 0 To dtab_g.Rows.Count - 1
                                Dim cmd_ekhtina_check As New SqlClient.SqlCommand
                                cmd_ekhtina_check.Connection = ClsFunction.setcon()
                                cmd_ekhtina_check.CommandText = "insert into boje(salmali,code_g,code_k,code_m,code_t,mab_m,mab_af,mab_ka,code_h,fahal,code_a,code_sh,code_b,code_da,code_dy,sabt_b,sabt_m,code_t2)values(@salmali,@code_g,@code_k,@code_m,@code_t,@mab_m,@mab_af,@mab_ka,@code_h,@fahal,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sabt_b,@sabt_m,@code_t2)"
                                cmd_ekhtina_check.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                                ' The boje_a templates use their own layout: code_h in column 1,
                                ' group through detail code in columns 2 to 5, and fahal in column
                                ' 13. They do not share the ordinals of the account templates.
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i)(2).ToString))
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_k", Val(dtab_g.Rows(i)(3).ToString))
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_m", Val(dtab_g.Rows(i)(4).ToString))
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_t", Val(dtab_g.Rows(i)(5).ToString))
                                ' Budget amounts and both posted flags start at zero for the new
                                ' year. Only the account structure and fahal come from the
                                ' template.
                                cmd_ekhtina_check.Parameters.AddWithValue("@mab_m", 0)
                                cmd_ekhtina_check.Parameters.AddWithValue("@mab_af", 0)
                                cmd_ekhtina_check.Parameters.AddWithValue("@mab_ka", 0)
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_h", Trim(dtab_g.Rows(i)(1).ToString))
                                cmd_ekhtina_check.Parameters.AddWithValue("@fahal", dtab_g.Rows(i)(13))
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_a", code_a)
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_b", code_b)
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_da", code_da)
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_dy", code_dy)
                                cmd_ekhtina_check.Parameters.AddWithValue("@sabt_b", 0)
                                cmd_ekhtina_check.Parameters.AddWithValue("@sabt_m", 0)
                                ' code_t2 is read by name, so boje_a and boje_aSho must both have
                                ' that column.
                                cmd_ekhtina_check.Parameters.AddWithValue("@code_t2", Val(dtab_g.Rows(i)("code_t2").ToString))
                                cmd_ekhtina_check.ExecuteNonQuery()
                            Next
                        End If
                    Catch ex As Exception

                    End Try

                    '_________________pish farz______________
                    Dim cmd_ekhtina_pishfarz As New SqlClient.SqlCommand
                    ' The pish_farz rows are the year's default accounts, told apart by the slot
                    ' number r. Slot 1 is the opening surplus, slot 2 the closing surplus, slots 3
                    ' to 8 the receivable pairs and slot 9 banks.
                    cmd_ekhtina_pishfarz.Connection = ClsFunction.setcon()
                    cmd_ekhtina_pishfarz.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    ' Here the year goes in as trimmed text, not as Val's number. A year box that
                    ' Val reads as 0 above reaches pish_farz as the raw text.
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@r", 2)
                    ' code_h is the group digit, a two-digit ledger and a three-digit sub-ledger
                    ' joined together. For example, 5, 10 and 10 give "510010", and 9, 15 and 1
                    ' give "915001". The text and the three numbers must change together.
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@code_h", "510010")
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه پایان دوره")
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@code_g", 5)
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@code_k", 10)
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@code_m", 10)
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@code_t", 0)
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@code_a", code_a)
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@code_b", code_b)
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@code_da", code_da)
                    cmd_ekhtina_pishfarz.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_ekhtina_pishfarz.ExecuteNonQuery()
                    '_________________pish farz2______________
                    Dim cmd_ekhtina_pishfarz2 As New SqlClient.SqlCommand
                    cmd_ekhtina_pishfarz2.Connection = ClsFunction.setcon()
                    cmd_ekhtina_pishfarz2.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    ' Slot 1 points at the same account 510010 as slot 2. Only r and the name tell
                    ' the opening figure from the closing one.
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@r", 1)
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@code_h", "510010")
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه اول دوره")
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@code_g", 5)
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@code_k", 10)
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@code_m", 10)
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@code_t", 0)
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@code_a", code_a)
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@code_b", code_b)
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@code_da", code_da)
                    cmd_ekhtina_pishfarz2.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_ekhtina_pishfarz2.ExecuteNonQuery()

                    ' Slots 3 to 8 are pairs. Each 915 receivable has a 916 counterpart with the
                    ' same sub-ledger number: 1 for cash box, 2 for banks and 3 for returned
                    ' items.
                    Dim cmd_ekhtina_pishfarz3 As New SqlClient.SqlCommand
                    cmd_ekhtina_pishfarz3.Connection = ClsFunction.setcon()
                    cmd_ekhtina_pishfarz3.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@r", 3)
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@code_h", "915001")
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد صندوق")
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@code_g", 9)
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@code_k", 15)
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@code_m", 1)
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@code_t", 0)
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@code_a", code_a)
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@code_b", code_b)
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@code_da", code_da)
                    cmd_ekhtina_pishfarz3.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_ekhtina_pishfarz3.ExecuteNonQuery()
                    Dim cmd_ekhtina_pishfarz4 As New SqlClient.SqlCommand
                    cmd_ekhtina_pishfarz4.Connection = ClsFunction.setcon()
                    cmd_ekhtina_pishfarz4.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@r", 4)
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@code_h", "916001")
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد صندوق")
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@code_g", 9)
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@code_k", 16)
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@code_m", 1)
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@code_t", 0)
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@code_a", code_a)
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@code_b", code_b)
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@code_da", code_da)
                    cmd_ekhtina_pishfarz4.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_ekhtina_pishfarz4.ExecuteNonQuery()


                    Dim cmd_ekhtina_pishfarz5 As New SqlClient.SqlCommand
                    cmd_ekhtina_pishfarz5.Connection = ClsFunction.setcon()
                    cmd_ekhtina_pishfarz5.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@r", 5)
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@code_h", "915002")
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد بانکها")
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@code_g", 9)
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@code_k", 15)
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@code_m", 2)
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@code_t", 0)
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@code_a", code_a)
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@code_b", code_b)
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@code_da", code_da)
                    cmd_ekhtina_pishfarz5.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_ekhtina_pishfarz5.ExecuteNonQuery()
                    Dim cmd_ekhtina_pishfarz6 As New SqlClient.SqlCommand
                    cmd_ekhtina_pishfarz6.Connection = ClsFunction.setcon()
                    cmd_ekhtina_pishfarz6.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@r", 6)
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@code_h", "916002")
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد بانکها")
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@code_g", 9)
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@code_k", 16)
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@code_m", 2)
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@code_t", 0)
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@code_a", code_a)
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@code_b", code_b)
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@code_da", code_da)
                    cmd_ekhtina_pishfarz6.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_ekhtina_pishfarz6.ExecuteNonQuery()


                    Dim cmd_ekhtina_pishfarz7 As New SqlClient.SqlCommand
                    cmd_ekhtina_pishfarz7.Connection = ClsFunction.setcon()
                    cmd_ekhtina_pishfarz7.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@r", 7)
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@code_h", "915003")
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@name_h", "اسناد دریافتنی برگشتی")
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@code_g", 9)
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@code_k", 15)
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@code_m", 3)
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@code_t", 0)
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@code_a", code_a)
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@code_b", code_b)
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@code_da", code_da)
                    cmd_ekhtina_pishfarz7.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_ekhtina_pishfarz7.ExecuteNonQuery()
                    Dim cmd_ekhtina_pishfarz8 As New SqlClient.SqlCommand
                    cmd_ekhtina_pishfarz8.Connection = ClsFunction.setcon()
                    cmd_ekhtina_pishfarz8.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@r", 8)
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@code_h", "916003")
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی برگشتی")
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@code_g", 9)
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@code_k", 16)
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@code_m", 3)
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@code_t", 0)
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@code_a", code_a)
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@code_b", code_b)
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@code_da", code_da)
                    cmd_ekhtina_pishfarz8.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_ekhtina_pishfarz8.ExecuteNonQuery()

                    Dim cmd_ekhtina_pishfarz9 As New SqlClient.SqlCommand
                    cmd_ekhtina_pishfarz9.Connection = ClsFunction.setcon()
                    ' The bank default is stored with this administration's codes, like the other
                    ' slots.
                    cmd_ekhtina_pishfarz9.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@r", 9)
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@code_h", "111002")
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@name_h", "بانکها")
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@code_g", 1)
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@code_k", 11)
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@code_m", 2)
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@code_t", 0)
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@code_a", code_a)
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@code_b", code_b)
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@code_da", code_da)
                    cmd_ekhtina_pishfarz9.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_ekhtina_pishfarz9.ExecuteNonQuery()

                End If
            End If
            If Not (hasabdari = True And NoeMali <> 3 And NoeMali <> 4) Then
                    ' This block runs when codeing_p is False, or when the type is 3 or 4. Only
                    ' the default accounts are written here and no chart rows are copied.
                    If NoeMali = 4 Then
                        ' Type 4 gets two defaults: slot 1 is current-year profit 503001 (5, 3, 1)
                        ' and slot 2 is accumulated profit 502001 (5, 2, 1). Both follow the same
                        ' digit layout as above.
                        Dim cmd_ekhtina_pishfarzm1 As New SqlClient.SqlCommand
                        cmd_ekhtina_pishfarzm1.Connection = ClsFunction.setcon()
                        cmd_ekhtina_pishfarzm1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@r", 1)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_h", "503001")
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@name_h", "سود و زیان سال جاری")
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_g", 5)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_k", 3)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_m", 1)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_t", 0)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_a", code_a)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_b", code_b)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_da", code_da)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_ekhtina_pishfarzm1.ExecuteNonQuery()

                        Dim cmd_ekhtina_pishfarzm2 As New SqlClient.SqlCommand
                        cmd_ekhtina_pishfarzm2.Connection = ClsFunction.setcon()
                        cmd_ekhtina_pishfarzm2.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@r", 2)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_h", "502001")
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@name_h", "سود و زیان انباشته")
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_g", 5)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_k", 2)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_m", 1)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_t", 0)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_a", code_a)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_b", code_b)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_da", code_da)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_ekhtina_pishfarzm2.ExecuteNonQuery()
                    Else
                        ' Every other type gets inventory, profit and bank slots that carry a name
                        ' but no account. code_h is empty and all code parts are 0.
                        Dim cmd_ekhtina_pishfarzm As New SqlClient.SqlCommand
                        cmd_ekhtina_pishfarzm.Connection = ClsFunction.setcon()
                        cmd_ekhtina_pishfarzm.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@r", 2)
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@code_h", "")
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@name_h", "موجودی کالای اول دوره")
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@code_g", 0)
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@code_k", 0)
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@code_m", 0)
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@code_t", 0)
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@code_a", code_a)
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@code_b", code_b)
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@code_da", code_da)
                        cmd_ekhtina_pishfarzm.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_ekhtina_pishfarzm.ExecuteNonQuery()

                        Dim cmd_ekhtina_pishfarzm1 As New SqlClient.SqlCommand
                        cmd_ekhtina_pishfarzm1.Connection = ClsFunction.setcon()
                        cmd_ekhtina_pishfarzm1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@r", 1)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_h", "")
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@name_h", "موجودی کالای پایان دوره")
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_g", 0)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_k", 0)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_m", 0)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_t", 0)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_a", code_a)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_b", code_b)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_da", code_da)
                        cmd_ekhtina_pishfarzm1.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_ekhtina_pishfarzm1.ExecuteNonQuery()

                        Dim cmd_ekhtina_pishfarzm2 As New SqlClient.SqlCommand
                        cmd_ekhtina_pishfarzm2.Connection = ClsFunction.setcon()
                        cmd_ekhtina_pishfarzm2.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@r", 3)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_h", "")
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@name_h", "سود و زیان سال جاری")
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_g", 0)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_k", 0)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_m", 0)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_t", 0)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_a", code_a)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_b", code_b)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_da", code_da)
                        cmd_ekhtina_pishfarzm2.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_ekhtina_pishfarzm2.ExecuteNonQuery()

                        Dim cmd_ekhtina_pishfarzm3 As New SqlClient.SqlCommand
                        cmd_ekhtina_pishfarzm3.Connection = ClsFunction.setcon()
                        cmd_ekhtina_pishfarzm3.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@r", 4)
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@code_h", "")
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@name_h", "سود و زیان انباشته")
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@code_g", 0)
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@code_k", 0)
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@code_m", 0)
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@code_t", 0)
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@code_a", code_a)
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@code_b", code_b)
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@code_da", code_da)
                        cmd_ekhtina_pishfarzm3.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_ekhtina_pishfarzm3.ExecuteNonQuery()


                        ' Like slot 9 above, this row is stored with this administration's codes.
                        Dim cmd_ekhtina_pishfarzm9 As New SqlClient.SqlCommand
                        cmd_ekhtina_pishfarzm9.Connection = ClsFunction.setcon()
                        cmd_ekhtina_pishfarzm9.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@r", 9)
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@code_h", "")
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@name_h", "بانکها")
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@code_g", 0)
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@code_k", 0)
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@code_m", 0)
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@code_t", 0)
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@code_a", code_a)
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@code_b", code_b)
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@code_da", code_da)
                        cmd_ekhtina_pishfarzm9.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_ekhtina_pishfarzm9.ExecuteNonQuery()

                    End If
            End If
        End If
    End Sub
End Class
