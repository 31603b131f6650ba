' Copies data from an earlier fiscal-year record into the current year, set_data.id_salmali. The
' earlier year is found by the name typed in TextBoxX4, and every insert carries the form's
' code_a, code_sh, code_b, code_da and code_dy values. sabt_k first copies the tables from
' kol_hasab to ertabat_zirgroh_vabaste, keeping only source rows whose key is not yet present in
' the current year. It then rebuilds the daryaft2 and pardakht2 cheque families: it deletes stale
' carried rows (code_d 0), copies each cheque in the chosen states, and reattaches its child rows
' to the id the new row received. Reads go through objDbfunctions.FunQry with SQL built as text,
' and writes use SqlCommand objects on connections from setcon. No transaction groups the steps,
' so rows written before a failure stay in place.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports calriro.ClsFunction

Partial Public Class Form_sanad_aftatahe

    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads the form state (TextBoxX4, the five scope
    ''' fields) and the shared settings set_data and set_narmafzar. The sal_mali lookup, the
    ''' kol_hasab, markaz_hazene and sharh inserts, and the Excel reads are not inside any Try. An
    ''' exception there leaves sabt_k at once and reaches the caller, and every later section is
    ''' skipped. The rest is grouped into Try blocks that drop their errors, so a failure there only
    ''' cuts that block short. Running it twice does not copy a key twice for the tables that use a
    ''' NOT IN filter.
    ''' </summary>
    Private Sub sabt_k()
        ' WHERE fragment placed in front of the kol_hasab, moein_hasab, tafsili_hasab and
        ' tafsili_hasab2 queries only. The other tables are not filtered by code_g at all. By
        ' default, rows with code_g '8' or '7' stay behind. When NoeMali is 3 the excluded pair
        ' becomes '6' and '7', so code_g 8 rows are copied in that mode. The trailing "and" joins
        ' the fragment to the salmali condition that follows it in each query.
        Dim code_her As String = " (code_g<>'8' and code_g<>'7') and  "
        If set_narmafzar.NoeMali = 3 Then code_her = " (code_g<>'6' and code_g<>'7') and  "

        ' Resolves the source year: sal_mali rows whose name equals the trimmed TextBoxX4 text
        ' within the current scope. Single quotes in the typed name are doubled so they stay
        ' inside the SQL literal. Column 0 of the first row, passed through Val, is used
        ' everywhere below as the source salmali. With zero rows, nothing is copied or deleted.
        ' With two or more rows, the block below is skipped but the pardakht sections still run on
        ' the first row.
        dtab = objDbfunctions.FunQry("SELECT code from sal_mali   where name  ='" & Replace(Trim(TextBoxX4.Text), "'", "''") & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
        Dim dta As DataTable
        ' Running sequence number written into the r column of each copied cheque. It is set again
        ' before each cheque section, so numbering restarts per section rather than running
        ' through the whole sub.
        Dim r As Integer
        ' The table copies, the code-mapping tables and all daryaft2 cheque sections run only on
        ' an exact single match. Everything up to the matching End If depends on dtab.Rows(0)
        ' being the one intended source year.
        If dtab.Rows.Count = 1 Then
            '--------------------------------kol--------------------------------
            dta = objDbfunctions.FunQry("SELECT *  from kol_hasab   where  " & code_her & "   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_h  not in (SELECT code_h  from kol_hasab   where   salmali='" & Val(set_data.id_salmali) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", DataType.DataTable)

            ' dta holds source-year kol_hasab rows that pass code_her and whose code_h is absent
            ' from the current year. Only code_h is compared, so a current-year row with the same
            ' code_h blocks the copy even if its other columns differ. Under SQL NOT IN rules, a
            ' null code_h in the current-year list makes the condition false for every row.
            ' Columns are read by position (1 code_g, 2 code_k, 3 name_k, 4 mahiat_h, 5 code_h, 6
            ' sharh), so the column order of kol_hasab must stay as assumed.
            If dta.Rows.Count > 0 Then
                For i = 0 To dta.Rows.Count - 1
                    ' Each row gets its own SqlCommand and a connection from setcon. The
                    ' parameters replace salmali with the current year and take the scope values
                    ' from the form rather than from the source row.
                    Dim cmd3 As New SqlCommand
                    cmd3.Connection = setcon()
                    cmd3.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    ' The current-year key goes through Val here, so it is sent as a number. Some
                    ' later sections send the trimmed text of the same value instead.
                    cmd3.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                    cmd3.Parameters.AddWithValue("@code_g", Val(dta.Rows(i).Item(1).ToString))
                    cmd3.Parameters.AddWithValue("@code_k", Val(dta.Rows(i).Item(2).ToString))
                    cmd3.Parameters.AddWithValue("@name_k", Trim(dta.Rows(i).Item(3).ToString))
                    cmd3.Parameters.AddWithValue("@mahiat_h", (Trim(dta.Rows(i).Item(4).ToString)))
                    cmd3.Parameters.AddWithValue("@code_h", Val(dta.Rows(i).Item(5).ToString))
                    cmd3.Parameters.AddWithValue("@sharh", (Trim(dta.Rows(i).Item(6).ToString)))
                    cmd3.Parameters.AddWithValue("@code_a", code_a)
                    cmd3.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd3.Parameters.AddWithValue("@code_b", code_b)
                    cmd3.Parameters.AddWithValue("@code_da", code_da)
                    cmd3.Parameters.AddWithValue("@code_dy", code_dy)
                    ' There is no Try here. A failing kol_hasab insert keeps the rows already
                    ' inserted and ends sabt_k, which skips moein_hasab and every section after
                    ' it, including the cheque copies.
                    cmd3.ExecuteNonQuery()

                Next
            End If
            '-------------------------moein-----------------------------
            dta = objDbfunctions.FunQry("SELECT * from moein_hasab   where   " & code_her & "   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_h not in (SELECT code_h from moein_hasab   where   salmali='" & Val(set_data.id_salmali) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", DataType.DataTable)
            ' Same rule as kol_hasab: code_her applies and the key is code_h. Positions read: 1
            ' code_g, 2 code_k, 3 code_m, 4 name_m, 5 maheat_h, 6 g_fahal, 7 code_h, 8 sharh, 14
            ' noe_vabaste, 15 code_boje. Columns 9 to 13 are not read; the scope values come from
            ' the form. Adding or reordering columns in moein_hasab shifts these indexes.
            If dta.Rows.Count > 0 Then
                For i = 0 To dta.Rows.Count - 1

                    Dim cmd4 As New SqlCommand
                    cmd4.Connection = setcon()
                    cmd4.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                    cmd4.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                    cmd4.Parameters.AddWithValue("@code_g", Val(dta.Rows(i).Item(1).ToString))
                    cmd4.Parameters.AddWithValue("@code_k", Val(dta.Rows(i).Item(2).ToString))
                    cmd4.Parameters.AddWithValue("@code_m", Val(dta.Rows(i).Item(3).ToString))
                    cmd4.Parameters.AddWithValue("@name_m", (Trim(dta.Rows(i).Item(4).ToString)))
                    cmd4.Parameters.AddWithValue("@maheat_h", (Trim(dta.Rows(i).Item(5).ToString)))
                    ' g_fahal is passed as the raw cell object, not through Val or Trim. A
                    ' database null therefore stays a null, while the ToString-then-Val columns
                    ' turn a null into 0.
                    cmd4.Parameters.AddWithValue("@g_fahal", dta.Rows(i).Item(6))
                    ' code_h is sent as trimmed text here, whereas the kol_hasab copy sends it
                    ' through Val as a number.
                    cmd4.Parameters.AddWithValue("@code_h", (Trim(dta.Rows(i).Item(7).ToString)))
                    cmd4.Parameters.AddWithValue("@sharh", (Trim(dta.Rows(i).Item(8).ToString)))
                    cmd4.Parameters.AddWithValue("@code_a", code_a)
                    cmd4.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd4.Parameters.AddWithValue("@code_b", code_b)
                    cmd4.Parameters.AddWithValue("@code_da", code_da)
                    cmd4.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd4.Parameters.AddWithValue("@noe_vabaste", dta.Rows(i).Item(14).ToString)

                    cmd4.Parameters.AddWithValue("@code_boje", (Trim(dta.Rows(i).Item(15).ToString)))
                    ' The Try covers only this one insert. A failing row is dropped without notice
                    ' and the loop moves on to the next moein_hasab row.
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try


                Next
            End If
            '-------------------------tafsili-----------------------------------
            dta = objDbfunctions.FunQry("SELECT * from tafsili_hasab   where  " & code_her & "    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_h not in (SELECT code_h from tafsili_hasab   where   salmali='" & Val(set_data.id_salmali) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", DataType.DataTable)
            ' tafsili_hasab follows the same key rule on code_h with code_her. Positions 1 to 9
            ' map to code_g, code_k, code_m, code_t, name_t, sharh, g_fahal, code_h and m_h.
            ' noe_vabaste and code_boje are read by column name, so only the first nine positions
            ' depend on column order.
            If dta.Rows.Count > 0 Then
                For i = 0 To dta.Rows.Count - 1

                    Dim cmd20 As New SqlCommand
                    cmd20.Connection = setcon()
                    cmd20.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                    cmd20.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                    cmd20.Parameters.AddWithValue("@code_g", Val(dta.Rows(i).Item(1).ToString))
                    cmd20.Parameters.AddWithValue("@code_k", Val(dta.Rows(i).Item(2).ToString))
                    cmd20.Parameters.AddWithValue("@code_m", Val(dta.Rows(i).Item(3).ToString))
                    cmd20.Parameters.AddWithValue("@code_t", Val(dta.Rows(i).Item(4).ToString))
                    cmd20.Parameters.AddWithValue("@name_t", (Trim(dta.Rows(i).Item(5).ToString)))
                    cmd20.Parameters.AddWithValue("@sharh", (Trim(dta.Rows(i).Item(6).ToString)))
                    ' g_fahal and m_h are copied as raw objects, so nulls and the source column
                    ' type pass through unchanged.
                    cmd20.Parameters.AddWithValue("@g_fahal", dta.Rows(i).Item(7))
                    cmd20.Parameters.AddWithValue("@code_h", (Trim(dta.Rows(i).Item(8).ToString)))
                    cmd20.Parameters.AddWithValue("@m_h", dta.Rows(i).Item(9))
                    cmd20.Parameters.AddWithValue("@code_a", code_a)
                    cmd20.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd20.Parameters.AddWithValue("@code_b", code_b)
                    cmd20.Parameters.AddWithValue("@code_da", code_da)
                    cmd20.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd20.Parameters.AddWithValue("@noe_vabaste", dta.Rows(i).Item("noe_vabaste").ToString)
                    cmd20.Parameters.AddWithValue("@code_boje", (Trim(dta.Rows(i).Item("code_boje").ToString)))
                    Try
                        ' As in moein_hasab, a failed row is skipped without notice and the loop
                        ' continues.
                        cmd20.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try


                Next
            End If
            '---------------------------------------------------------------------------------------------
            dta = objDbfunctions.FunQry("SELECT * from tafsili_hasab2   where  " & code_her & "    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_h not in (SELECT code_h from tafsili_hasab2   where   salmali='" & Val(set_data.id_salmali) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", DataType.DataTable)
            ' tafsili_hasab2 adds code_t2 and maheat_h. Positions 1 to 11 are code_g, code_k,
            ' code_m, code_t, code_t2, name_t2, sharh, g_fahal, code_h, m_h and maheat_h.
            ' noe_vabaste and code_boje are again read by name. The key is code_h and code_her
            ' applies.
            If dta.Rows.Count > 0 Then
                For i = 0 To dta.Rows.Count - 1

                    Dim cmd2 As New SqlCommand
                    cmd2.Connection = setcon()
                    cmd2.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                    cmd2.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                    cmd2.Parameters.AddWithValue("@code_g", Val(dta.Rows(i).Item(1).ToString))
                    cmd2.Parameters.AddWithValue("@code_k", Val(dta.Rows(i).Item(2).ToString))
                    cmd2.Parameters.AddWithValue("@code_m", Val(dta.Rows(i).Item(3).ToString))
                    cmd2.Parameters.AddWithValue("@code_t", Val(dta.Rows(i).Item(4).ToString))
                    cmd2.Parameters.AddWithValue("@code_t2", Val(dta.Rows(i).Item(5).ToString))
                    cmd2.Parameters.AddWithValue("@name_t2", (Trim(dta.Rows(i).Item(6).ToString)))
                    cmd2.Parameters.AddWithValue("@sharh", (Trim(dta.Rows(i).Item(7).ToString)))
                    ' g_fahal and m_h pass through as objects, keeping nulls as nulls.
                    cmd2.Parameters.AddWithValue("@g_fahal", dta.Rows(i).Item(8))
                    cmd2.Parameters.AddWithValue("@code_h", (Trim(dta.Rows(i).Item(9).ToString)))
                    cmd2.Parameters.AddWithValue("@m_h", dta.Rows(i).Item(10))
                    cmd2.Parameters.AddWithValue("@maheat_h", (Trim(dta.Rows(i).Item(11).ToString)))
                    cmd2.Parameters.AddWithValue("@code_a", code_a)
                    cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd2.Parameters.AddWithValue("@code_b", code_b)
                    cmd2.Parameters.AddWithValue("@code_da", code_da)
                    cmd2.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd2.Parameters.AddWithValue("@noe_vabaste", dta.Rows(i).Item("noe_vabaste").ToString)
                    cmd2.Parameters.AddWithValue("@code_boje", (Trim(dta.Rows(i).Item("code_boje").ToString)))
                    Try
                        ' Per-row Try as in the other account tables: a failing row is dropped and
                        ' the copy continues.
                        cmd2.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try


                Next
            End If

            '----------------------------------markaz-----------------------------------
            dta = objDbfunctions.FunQry("SELECT * from markaz_hazene   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_m not in (SELECT code_m from markaz_hazene   where   salmali='" & Val(set_data.id_salmali) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", DataType.DataTable)
            ' markaz_hazene is not filtered by code_her, and its key is code_m instead of code_h.
            ' Positions: 1 code_m, 2 name_m, 3 sharh, 4 gofl. A source row whose code_m already
            ' exists in the current year is left out.
            If dta.Rows.Count > 0 Then
                For i = 0 To dta.Rows.Count - 1

                    Dim cmd6 As New SqlCommand
                    cmd6.Connection = setcon()
                    cmd6.CommandText = "insert into markaz_hazene(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    ' salmali is sent as trimmed text here, not through Val. The same is done for
                    ' sharh, groh_vabaste and zirgroh_vabaste.
                    cmd6.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                    cmd6.Parameters.AddWithValue("@code_m", Val(dta.Rows(i).Item(1).ToString))
                    cmd6.Parameters.AddWithValue("@name_m", (Trim(dta.Rows(i).Item(2).ToString)))
                    cmd6.Parameters.AddWithValue("@sharh", (Trim(dta.Rows(i).Item(3).ToString)))
                    cmd6.Parameters.AddWithValue("@gofl", (Val(dta.Rows(i).Item(4))))
                    cmd6.Parameters.AddWithValue("@code_a", code_a)
                    cmd6.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd6.Parameters.AddWithValue("@code_b", code_b)
                    cmd6.Parameters.AddWithValue("@code_da", code_da)
                    cmd6.Parameters.AddWithValue("@code_dy", code_dy)
                    ' No Try around this insert. As with kol_hasab, a failure ends sabt_k and
                    ' skips everything that follows.
                    cmd6.ExecuteNonQuery()

                Next
            End If
            '----------------------------------------shar---------------------------------------
            dta = objDbfunctions.FunQry("SELECT * from sharh   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'and code_a='" & code_a & "'  and code_sha='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_sh not in (SELECT code_sh from sharh   where   salmali='" & Val(set_data.id_salmali) & "'and code_a='" & code_a & "'  and code_sha='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", DataType.DataTable)
            ' In sharh the scope column for the form's code_sh is named code_sha, because code_sh
            ' is the row's own key. The query therefore filters code_sha by the form value and
            ' uses NOT IN on the row column code_sh. Positions read: 1 code_sh, 2 sharh.
            If dta.Rows.Count > 0 Then
                For i = 0 To dta.Rows.Count - 1

                    Dim cmd7 As New SqlCommand
                    cmd7.Connection = setcon()
                    cmd7.CommandText = "insert into sharh(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy)values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy)"
                    cmd7.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                    cmd7.Parameters.AddWithValue("@code_sh", Val(dta.Rows(i).Item(1).ToString))
                    cmd7.Parameters.AddWithValue("@sharh", (Trim(dta.Rows(i).Item(2).ToString)))
                    cmd7.Parameters.AddWithValue("@code_a", code_a)
                    ' The form's code_sh is written to code_sha. The column code_sh gets the
                    ' copied key read at position 1.
                    cmd7.Parameters.AddWithValue("@code_sha", code_sh)
                    cmd7.Parameters.AddWithValue("@code_b", code_b)
                    cmd7.Parameters.AddWithValue("@code_da", code_da)
                    cmd7.Parameters.AddWithValue("@code_dy", code_dy)
                    ' Unprotected insert, like kol_hasab and markaz_hazene. An error here ends
                    ' sabt_k.
                    cmd7.ExecuteNonQuery()

                Next
            End If
            '------------------------------------------------------------------------------------
            Try
                ' The Try covers both the query and the whole loop. The first failing boje row
                ' abandons the remaining boje rows without notice, and execution moves to
                ' ertabat_markaz_hazeine. The key is code_h, and columns are read by name, so
                ' their order does not matter here.
                dta = objDbfunctions.FunQry("SELECT * from boje   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'" & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_h not in (SELECT code_h  from boje   where   salmali='" & Val(set_data.id_salmali) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", DataType.DataTable)
                If dta.Rows.Count > 0 Then
                    For i = 0 To dta.Rows.Count - 1

                        Dim cmd7 As New SqlCommand
                        cmd7.Connection = setcon()
                        cmd7.CommandText = "insert into boje(salmali,code_g,code_k,code_m,code_t,mab_m,mab_af,mab_ka,code_h,fahal,code_a,code_sh,code_b,code_da,code_dy,sabt_b,sabt_m)values(@salmali,@code_g,@code_k,@code_m,@code_t,@mab_m,@mab_af,@mab_ka,@code_h,@fahal,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sabt_b,@sabt_m)"
                        cmd7.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                        cmd7.Parameters.AddWithValue("@code_g", Val(dta.Rows(i).Item("code_g").ToString))
                        cmd7.Parameters.AddWithValue("@code_k", Val(dta.Rows(i).Item("code_k").ToString))
                        cmd7.Parameters.AddWithValue("@code_m", Val(dta.Rows(i).Item("code_m").ToString))
                        cmd7.Parameters.AddWithValue("@code_t", Val(dta.Rows(i).Item("code_t").ToString))
                        ' The amounts mab_m, mab_af and mab_ka, and the flags sabt_b and sabt_m,
                        ' are reset to 0. Only the codes, code_h and fahal carry over from the
                        ' source row.
                        cmd7.Parameters.AddWithValue("@mab_m", 0)
                        cmd7.Parameters.AddWithValue("@mab_af", 0)
                        cmd7.Parameters.AddWithValue("@mab_ka", 0)
                        cmd7.Parameters.AddWithValue("@code_h", Trim(dta.Rows(i).Item("code_h").ToString))
                        cmd7.Parameters.AddWithValue("@fahal", dta.Rows(i).Item("fahal"))
                        cmd7.Parameters.AddWithValue("@code_a", code_a)
                        cmd7.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd7.Parameters.AddWithValue("@code_b", code_b)
                        cmd7.Parameters.AddWithValue("@code_da", code_da)
                        cmd7.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd7.Parameters.AddWithValue("@sabt_b", 0)
                        cmd7.Parameters.AddWithValue("@sabt_m", 0)
                        cmd7.ExecuteNonQuery()

                    Next
                End If
            Catch ex As Exception

            End Try
            '-------------------------------ertabat_markaz_hazeine------------------------------------
            Try

                ' The key is code_h. In the subquery, salmali is compared to set_data.id_salmali
                ' without quotes or Val. In the outer query the source year is quoted. The whole
                ' section sits in a Try, so a failure ends it for the remaining rows.
                dta = objDbfunctions.FunQry("SELECT * from ertabat_markaz_hazeine   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_h not in ( select code_h from ertabat_markaz_hazeine where salmali =" & set_data.id_salmali & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", DataType.DataTable)
                If dta.Rows.Count > 0 Then
                    For i = 0 To dta.Rows.Count - 1

                        Dim cmd8 As New SqlCommand
                        cmd8.Connection = setcon()
                        cmd8.CommandText = "insert into ertabat_markaz_hazeine (salmali,code_g,code_k,code_m,code_t,code_mh,ertabat,code_h,code_a,code_sh,code_b,code_da,code_dy )values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_mh,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy )"
                        cmd8.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                        ' Positions differ from the insert order. Position 1 is code_mh, 2 to 5
                        ' are code_g, code_k, code_m and code_t, 6 is ertabat and 7 is code_h.
                        ' This is why code_mh is read from Item(1) further down.
                        cmd8.Parameters.AddWithValue("@code_g", Val(dta.Rows(i).Item(2).ToString))
                        cmd8.Parameters.AddWithValue("@code_k", Val(dta.Rows(i).Item(3).ToString))
                        cmd8.Parameters.AddWithValue("@code_m", Val(dta.Rows(i).Item(4).ToString))
                        cmd8.Parameters.AddWithValue("@code_t", Val(dta.Rows(i).Item(5).ToString))
                        cmd8.Parameters.AddWithValue("@code_mh", Val(dta.Rows(i).Item(1).ToString))
                        cmd8.Parameters.AddWithValue("@ertabat", dta.Rows(i).Item(6))
                        cmd8.Parameters.AddWithValue("@code_h", Trim(dta.Rows(i).Item(7).ToString))
                        cmd8.Parameters.AddWithValue("@code_a", code_a)
                        cmd8.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd8.Parameters.AddWithValue("@code_b", code_b)
                        cmd8.Parameters.AddWithValue("@code_da", code_da)
                        cmd8.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd8.ExecuteNonQuery()

                    Next
                End If
            Catch ex As Exception

            End Try
            '-------------------------------------------------------------------------------------
            Try
                ' groh_vabaste uses the same layout as markaz_hazene (1 code_m, 2 name_m, 3 sharh,
                ' 4 gofl) and the same key, code_m. Errors stop this section only.
                dta = objDbfunctions.FunQry("SELECT * from groh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_m not in ( select code_m from groh_vabaste where salmali =" & set_data.id_salmali & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", DataType.DataTable)
                If dta.Rows.Count > 0 Then
                    For i = 0 To dta.Rows.Count - 1
                        Dim cmd9 As New SqlCommand
                        cmd9.Connection = setcon()
                        cmd9.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd9.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                        cmd9.Parameters.AddWithValue("@code_m", Val(dta.Rows(i).Item(1).ToString))
                        cmd9.Parameters.AddWithValue("@name_m", (Trim(dta.Rows(i).Item(2).ToString)))
                        cmd9.Parameters.AddWithValue("@sharh", (Trim(dta.Rows(i).Item(3).ToString)))
                        cmd9.Parameters.AddWithValue("@gofl", (Val(dta.Rows(i).Item(4))))
                        cmd9.Parameters.AddWithValue("@code_a", code_a)
                        cmd9.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd9.Parameters.AddWithValue("@code_b", code_b)
                        cmd9.Parameters.AddWithValue("@code_da", code_da)
                        cmd9.Parameters.AddWithValue("@code_dy", code_dy)
                        ' A failing insert leaves the Try, so the remaining groh_vabaste rows are
                        ' not copied.
                        cmd9.ExecuteNonQuery()

                    Next
                End If
            Catch ex As Exception

            End Try
            '----------------------------------------------------------------------            
            Try
                ' Source rows with code_groh 8 are skipped. The key joins code_groh and code_m,
                ' each cast to char(10), with a slash between them. For example, code_groh 3 and
                ' code_m 12 give '3' padded to ten characters, then '/', then '12' padded to ten
                ' characters. Both sides build the text the same way, so the padding matches.
                ' Current-year rows with code_groh 8 still count in the NOT IN list.
                dta = objDbfunctions.FunQry("SELECT *  from zirgroh_vabaste   where code_groh<>8 and   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) not in ( select (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) from zirgroh_vabaste where salmali =" & set_data.id_salmali & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", DataType.DataTable)
                If dta.Rows.Count > 0 Then
                    For i = 0 To dta.Rows.Count - 1
                        Dim cmd23 As New SqlCommand
                        cmd23.Connection = setcon()
                        cmd23.CommandText = "insert into zirgroh_vabaste (salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh)"
                        cmd23.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                        cmd23.Parameters.AddWithValue("@code_m", Val(dta.Rows(i).Item(1).ToString))
                        cmd23.Parameters.AddWithValue("@name_m", (Trim(dta.Rows(i).Item(2).ToString)))
                        cmd23.Parameters.AddWithValue("@sharh", (Trim(dta.Rows(i).Item(3).ToString)))
                        cmd23.Parameters.AddWithValue("@gofl", (Val(dta.Rows(i).Item(4))))
                        cmd23.Parameters.AddWithValue("@code_a", code_a)
                        cmd23.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd23.Parameters.AddWithValue("@code_b", code_b)
                        cmd23.Parameters.AddWithValue("@code_da", code_da)
                        cmd23.Parameters.AddWithValue("@code_dy", code_dy)
                        ' code_groh is read by name while the other columns are read by position 1
                        ' to 4. Only those four columns depend on column order.
                        cmd23.Parameters.AddWithValue("@code_groh", (Trim(dta.Rows(i).Item("code_groh").ToString)))
                        cmd23.ExecuteNonQuery()

                    Next
                End If
            Catch ex As Exception

            End Try
            '----------------------------------------------------------------------------------
            Try
                ' The composite key uses code_g, code_k, code_m, code_t and code_groh. code_t2 is
                ' not part of it. A current-year row that differs only in code_t2 still blocks the
                ' source row. Two source rows that differ only in code_t2 are both copied, because
                ' NOT IN is evaluated once before any insert.
                dta = objDbfunctions.FunQry("SELECT *  from ertabat_groh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) ) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) ) from ertabat_groh_vabaste where salmali =" & set_data.id_salmali & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", DataType.DataTable)
                If dta.Rows.Count > 0 Then
                    For i = 0 To dta.Rows.Count - 1
                        Dim cmd21 As New SqlCommand
                        cmd21.Connection = setcon()
                        cmd21.CommandText = " insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@salmali,@code_groh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd21.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                        cmd21.Parameters.AddWithValue("@code_groh", Val(dta.Rows(i).Item("code_groh").ToString))
                        cmd21.Parameters.AddWithValue("@code_g", Val(dta.Rows(i).Item("code_g").ToString))
                        cmd21.Parameters.AddWithValue("@code_k", Val(dta.Rows(i).Item("code_k").ToString))
                        cmd21.Parameters.AddWithValue("@code_m", Val(dta.Rows(i).Item("code_m").ToString))
                        cmd21.Parameters.AddWithValue("@code_t", Val(dta.Rows(i).Item("code_t").ToString))
                        cmd21.Parameters.AddWithValue("@code_t2", Val(dta.Rows(i).Item("code_t2").ToString))
                        cmd21.Parameters.AddWithValue("@ertabat", (dta.Rows(i).Item("ertabat")))
                        cmd21.Parameters.AddWithValue("@code_h", (Trim(dta.Rows(i).Item("code_h").ToString)))
                        cmd21.Parameters.AddWithValue("@code_a", code_a)
                        cmd21.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd21.Parameters.AddWithValue("@code_b", code_b)
                        cmd21.Parameters.AddWithValue("@code_da", code_da)
                        cmd21.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd21.ExecuteNonQuery()
                    Next
                End If
            Catch ex As Exception

            End Try
            '-------------------------------------------------------------
            Try
                ' Same as ertabat_groh_vabaste, with code_zirgroh added as a sixth part of the
                ' key. All columns are read by name.
                dta = objDbfunctions.FunQry("SELECT * from ertabat_zirgroh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10))) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10))) from ertabat_zirgroh_vabaste where salmali =" & set_data.id_salmali & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", DataType.DataTable)
                If dta.Rows.Count > 0 Then
                    For i = 0 To dta.Rows.Count - 1
                        Dim cmd22 As New SqlCommand
                        cmd22.Connection = setcon()
                        cmd22.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                        cmd22.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                        cmd22.Parameters.AddWithValue("@code_groh", Val(dta.Rows(i).Item("code_groh").ToString))
                        cmd22.Parameters.AddWithValue("@code_zirgroh", Val(dta.Rows(i).Item("code_zirgroh").ToString))
                        cmd22.Parameters.AddWithValue("@code_g", Val(dta.Rows(i).Item("code_g").ToString))
                        cmd22.Parameters.AddWithValue("@code_k", Val(dta.Rows(i).Item("code_k").ToString))
                        cmd22.Parameters.AddWithValue("@code_m", Val(dta.Rows(i).Item("code_m").ToString))
                        cmd22.Parameters.AddWithValue("@code_t", Val(dta.Rows(i).Item("code_t").ToString))
                        cmd22.Parameters.AddWithValue("@code_t2", Val(dta.Rows(i).Item("code_t2").ToString))
                        cmd22.Parameters.AddWithValue("@ertabat", (dta.Rows(i).Item("ertabat")))
                        cmd22.Parameters.AddWithValue("@code_h", (Trim(dta.Rows(i).Item("code_h").ToString)))
                        cmd22.Parameters.AddWithValue("@code_a", code_a)
                        cmd22.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd22.Parameters.AddWithValue("@code_b", code_b)
                        cmd22.Parameters.AddWithValue("@code_da", code_da)
                        cmd22.Parameters.AddWithValue("@code_dy", code_dy)
                        ' code_v is built by joining the text of code_groh and code_zirgroh and
                        ' then applying Val. For example, code_groh 3 and code_zirgroh 12 give
                        ' "312", which becomes 312. Note that code_groh 31 with code_zirgroh 2
                        ' also gives 312.
                        cmd22.Parameters.AddWithValue("@code_v", Val(dta.Rows(i).Item("code_groh").ToString & dta.Rows(i).Item("code_zirgroh").ToString))
                        cmd22.ExecuteNonQuery()
                    Next
                End If
            Catch ex As Exception

            End Try
            '---------------------------------------------------------------------
            r = 1
            ' These three tables feed the daramad code remapping used by the daryaft2 cheque
            ' sections. They stay empty unless one of the two branches below fills them. The remap
            ' test requires all three to have rows, so with empty tables the original codes are
            ' always kept.
            Dim dtcode As New DataTable
            Dim dttafc As New DataTable
            Dim dtt As New DataTable

            ' The condition is on set_data.salmali, a year number compared with 1401, and not on
            ' id_salmali, which is the key used in the queries. The two settings are separate
            ' fields.
            If set_narmafzar.NoeMali = 1 And set_data.salmali > 1401 Then

                ' OLE DB connection string for the ACE provider. It points to Sha followed by
                ' set_data.salmali and .xls in the folder set_data.buffer. HDR=YES takes the
                ' column names (code_g, code_h01, code_h02) from the sheet's first row. IMEX=1
                ' makes the provider read columns with mixed content as text.
                Dim Excel07ConString2 = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\Sha" & set_data.salmali.ToString & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
                ' dtcode holds the source-year code_hasab rows with code_g 7. dtt holds the
                ' current-year rows with the same code_g. The remap finds the old row in dtcode,
                ' maps its code_h through the sheet, then finds the new row in dtt.
                dtcode = objDbfunctions.FunQry("select * from code_hasab  where code_g=7  and   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                dtt = objDbfunctions.FunQry("select * from code_hasab  where code_g=7  and   salmali='" & set_data.id_salmali & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                ' The sheet hesab$ supplies pairs of code_h01 (the source-year code_h) and
                ' code_h02 (the current-year code_h) for code_g 7.
                Dim cmd27 As New OleDbDataAdapter("Select * From [hesab$] where code_g=7 ", Excel07ConString2)

                ' Fill opens and closes its own connection. This is outside any Try, so a missing
                ' or unreadable file ends sabt_k before any cheque is touched.
                cmd27.Fill(dttafc)
            End If
            ' Same as the branch above with code_g 6, and with a file named only after the year,
            ' without the Sha prefix. NoeMali cannot be both 1 and 3, so at most one of the two
            ' branches fills the tables.
            If set_narmafzar.NoeMali = 3 And set_data.salmali > 1401 Then
                Dim Excel07ConString2 = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\" & set_data.salmali.ToString & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
                dtcode = objDbfunctions.FunQry("select * from code_hasab  where code_g=6  and   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                dtt = objDbfunctions.FunQry("select * from code_hasab  where code_g=6  and   salmali='" & set_data.id_salmali & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                Dim cmd27 As New OleDbDataAdapter("Select * From [hesab$] where code_g=6 ", Excel07ConString2)

                cmd27.Fill(dttafc)
            End If
            '--------------------------------------------------------------------------
            Try

                ' One Try covers these deletes and the whole nazdesandog copy, and any error skips
                ' the rest of it without notice. This step clears current-year daryaft2 rows with
                ' code_d 0, except those whose id appears as id_chek in nagde_vagozari_daryafty2,
                ' odat_chek_dayafti2 or vosol_bargashti2. Rows that survive here are then excluded
                ' from the copy by the sh_chek match below.
                objDbfunctions.FunQry("delete   FROM         daryaft2  where  code_d='0' and   salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                    "    and id not in(select id_chek from nagde_vagozari_daryafty2  where    salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    )" & _
                        "   and id not in(select id_chek from odat_chek_dayafti2    where    salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )" & _
                       "   and id not in(select id_chek from vosol_bargashti2   where    salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )  ", DataType.DataTable)
                ' Removes current-year daryaft_daramad rows whose id no longer exists in daryaft2.
                ' This includes orphans left by any earlier step, not only those created by the
                ' delete above. It must run after the daryaft2 delete, or the rows just freed
                ' would be missed.
                objDbfunctions.FunQry("delete   FROM         daryaft_daramad  where     salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                    "    and id not in(select id from daryaft2  where    salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    )   ", DataType.DataTable)
                ' Removes orphaned nagde_vagozari_bank rows by the same id rule and in the same
                ' order.
                objDbfunctions.FunQry("delete   FROM         nagde_vagozari_bank  where     salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                    "    and id not in(select id from daryaft2  where    salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    )   ", DataType.DataTable)
                ' Removes orphaned daryaft2tarikhtagir rows by the same id rule. After these four
                ' deletes, the current year holds only cheques that are referenced, plus their
                ' child rows.
                objDbfunctions.FunQry("delete   FROM         daryaft2tarikhtagir  where     salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                    "    and id not in(select id from daryaft2  where    salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    )   ", DataType.DataTable)
                '---------------------------------------------------------------------------------
                dta = objDbfunctions.FunQry("SELECT    *  FROM         daryaft2 as a where   (vaziat='nazdesandog' or vaziat='nazdesandogbargashti') and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                " and sh_chek not in(select sh_chek from daryaft2  where  code_d='0' and sh_chek=a.sh_chek and date_chek=a.date_chek  and sh_jari=a.sh_jari and   salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  ", DataType.DataTable)


                ' dta holds source-year daryaft2 rows in state nazdesandog or
                ' nazdesandogbargashti. Rows already in the current year as code_d 0 with the same
                ' sh_chek, date_chek and sh_jari are left out. The correlated subquery matches all
                ' three values, so a cheque with the same number but a different date or account
                ' is still copied.
                If dta.Rows.Count > 0 Then
                    For i = 0 To dta.Rows.Count - 1

                        Dim cmd43 As New SqlCommand
                        cmd43.Connection = setcon()
                        ' Positional and named parameters must stay in step with this column list.
                        ' Every column is listed explicitly, so the column order of daryaft2 does
                        ' not matter here.
                        cmd43.CommandText = "insert into daryaft2(noe_chekA,salmali,code_d,r,shomare_parvand,code_bank_shobe, code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a,code_g_bank, code_k_bank, code_m_bank, code_t_bank, code_t2_bank, mablag_chek, sh_chek, date_chek, sh_jari, noe_chek, noe,salmali_aval,sabt,vaziat,vaziat_farsi,date_daryaft,saheb_chek ,  code_a, code_sh, code_b, code_da, code_dy)values(@noe_chekA,@salmali,@code_d,@r,@shomare_parvand,@code_bank_shobe, @code_g_h_a, @code_k_h_a,  @code_m_h_a, @code_t_h_a, @code_t2_h_a, @code_gv_h_a, @code_zv_h_a, @code_g_t_a, @code_k_t_a, @code_m_t_a, @code_t_t_a, @code_t2_t_a, @code_gv_t_a,@code_zv_t_a,@code_g_bank,@code_k_bank,@code_m_bank,@code_t_bank,@code_t2_bank,@mablag_chek,@sh_chek,@date_chek,@sh_jari,@noe_chek,@noe,@salmali_aval,@sabt,@vaziat,@vaziat_farsi,@date_daryaft,@saheb_chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

                        cmd43.Parameters.AddWithValue("@noe_chekA", Trim(dta.Rows(i).Item("noe_chekA").ToString))
                        cmd43.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        ' code_d 0 is the value the delete at the top of this block looks for.
                        ' These copied rows are therefore what a later run clears and rebuilds,
                        ' unless another table refers to them.
                        cmd43.Parameters.AddWithValue("@code_d", 0)
                        ' r takes the current counter. The first nazdesandog cheque gets 1, and
                        ' the counter rises after each insert.
                        cmd43.Parameters.AddWithValue("@r", r)
                        cmd43.Parameters.AddWithValue("@shomare_parvand", Trim(dta.Rows(i).Item("shomare_parvand").ToString))
                        cmd43.Parameters.AddWithValue("@code_bank_shobe", Val(dta.Rows(i).Item("code_bank_shobe").ToString))
                        cmd43.Parameters.AddWithValue("@code_g_h_a", Val(dta.Rows(i).Item("code_g_h_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_k_h_a", Val(dta.Rows(i).Item("code_k_h_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_m_h_a", Val(dta.Rows(i).Item("code_m_h_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_t_h_a", Val(dta.Rows(i).Item("code_t_h_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_t2_h_a", Val(dta.Rows(i).Item("code_t2_h_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_gv_h_a", Val(dta.Rows(i).Item("code_gv_h_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_zv_h_a", Val(dta.Rows(i).Item("code_zv_h_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_g_t_a", Val(dta.Rows(i).Item("code_g_t_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_k_t_a", Val(dta.Rows(i).Item("code_k_t_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_m_t_a", Val(dta.Rows(i).Item("code_m_t_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_t_t_a", Val(dta.Rows(i).Item("code_t_t_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_t2_t_a", Val(dta.Rows(i).Item("code_t2_t_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_gv_t_a", Val(dta.Rows(i).Item("code_gv_t_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_zv_t_a", Val(dta.Rows(i).Item("code_zv_t_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_g_bank", Val(dta.Rows(i).Item("code_g_bank").ToString))
                        cmd43.Parameters.AddWithValue("@code_k_bank", Val(dta.Rows(i).Item("code_k_bank").ToString))
                        cmd43.Parameters.AddWithValue("@code_m_bank", Val(dta.Rows(i).Item("code_m_bank").ToString))
                        cmd43.Parameters.AddWithValue("@code_t_bank", Val(dta.Rows(i).Item("code_t_bank").ToString))
                        cmd43.Parameters.AddWithValue("@code_t2_bank", Val(dta.Rows(i).Item("code_t2_bank").ToString))
                        cmd43.Parameters.AddWithValue("@mablag_chek", Val(dta.Rows(i).Item("mablag_chek").ToString))
                        cmd43.Parameters.AddWithValue("@sh_chek", Trim(dta.Rows(i).Item("sh_chek").ToString))
                        cmd43.Parameters.AddWithValue("@date_chek", Trim(dta.Rows(i).Item("date_chek").ToString))
                        cmd43.Parameters.AddWithValue("@sh_jari", Trim(dta.Rows(i).Item("sh_jari").ToString))
                        cmd43.Parameters.AddWithValue("@noe_chek", Trim(dta.Rows(i).Item("noe_chek").ToString))
                        ' noe 2 tags this section's rows, while the nazdebank and bargashti
                        ' sections use 3 and 4. salmali_aval keeps the source year code. sabt is
                        ' set to 1.
                        cmd43.Parameters.AddWithValue("@noe", 2)
                        cmd43.Parameters.AddWithValue("@salmali_aval", Val(dtab.Rows(0).Item(0).ToString))
                        cmd43.Parameters.AddWithValue("@sabt", 1)
                        ' Both source states are written as nazdesandog with its matching display
                        ' text. A nazdesandogbargashti cheque therefore arrives in the current
                        ' year as a plain nazdesandog one.
                        cmd43.Parameters.AddWithValue("@vaziat", "nazdesandog")
                        cmd43.Parameters.AddWithValue("@vaziat_farsi", "نزد صندوق")
                        cmd43.Parameters.AddWithValue("@date_daryaft", Trim(dta.Rows(i).Item("date_daryaft").ToString))
                        cmd43.Parameters.AddWithValue("@saheb_chek", Trim(dta.Rows(i).Item("saheb_chek").ToString))

                        cmd43.Parameters.AddWithValue("@code_a", code_a)
                        cmd43.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd43.Parameters.AddWithValue("@code_b", code_b)
                        cmd43.Parameters.AddWithValue("@code_da", code_da)
                        cmd43.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd43.ExecuteNonQuery()

                        ' The counter rises only after a successful insert. If three cheques are
                        ' copied, they get r 1, 2 and 3.
                        r += 1
                        Dim dtx As New DataTable
                        Dim dtxMaxid As New DataTable

                        Dim maxId As Integer = 1

                        ' The new row's id is found as the largest id in the current year with
                        ' this sh_chek and scope. If an older current-year row has the same cheque
                        ' number, the newest one is chosen, which is the row just inserted,
                        ' assuming ids grow with each insert. The aggregate always returns one
                        ' row, so maxId keeps 1 only if that query fails.
                        dtxMaxid = objDbfunctions.FunQry("select max(id) from daryaft2 where sh_chek='" & Replace(Trim(dta.Rows(i).Item("sh_chek").ToString), "'", "''") & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        If dtxMaxid.Rows.Count > 0 Then
                            maxId = Val(dtxMaxid.Rows(0).Item(0).ToString)
                        End If

                        ' Child daramad lines are found by the source row's old id and the source
                        ' year, then reinserted under maxId. The link to the parent is rebuilt
                        ' from maxId, not copied.
                        dtx = objDbfunctions.FunQry(" select * from daryaft_daramad where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        If dtx.Rows.Count > 0 Then

                            For j = 0 To dtx.Rows.Count - 1

                                Dim cmd223 As New SqlCommand
                                cmd223.Connection = setcon()
                                cmd223.CommandText = "insert into daryaft_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek,@code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                cmd223.Parameters.AddWithValue("@id", maxId)

                                ' These five values hold the codes finally sent. The catch path
                                ' below uses them to locate an existing row to add the amount to.
                                Dim codg As Integer = 0
                                Dim codk As Integer = 0
                                Dim codm As Integer = 0
                                Dim codt As Integer = 0
                                Dim codt2 As Integer = 0
                                ' Remap only when the setting and year match, the line's
                                ' code_g_daramad is 7 (NoeMali 1) or 6 (NoeMali 3), and all three
                                ' mapping tables have rows. Otherwise the original five codes are
                                ' kept. Because of the And between them, an empty mapping table
                                ' turns remapping off for every line.
                                If ((set_narmafzar.NoeMali = 1 And set_data.salmali > 1401 And Val(dtx.Rows(j).Item("code_g_daramad").ToString) = 7) Or (set_narmafzar.NoeMali = 3 And set_data.salmali > 1401 And Val(dtx.Rows(j).Item("code_g_daramad").ToString) = 6)) And dtcode.Rows.Count > 0 And dttafc.Rows.Count > 0 And dtt.Rows.Count > 0 Then
                                    Try
                                        Dim dtckol As New DataTable
                                        ' dtckol points to dtcode itself, and the New DataTable is
                                        ' discarded. The RowFilter is set on dtcode's shared
                                        ' DefaultView. That filter outlives this iteration, which
                                        ' is why it is cleared before being set again.
                                        dtckol = dtcode
                                        dtckol.DefaultView.RowFilter = ""
                                        ' Finds the source-year code_hasab row with the same five
                                        ' codes. For example, with illustrative values, code_g 7,
                                        ' code_k 2, code_m 3, code_t 0 and code_t2 0 select the
                                        ' row whose code_h is, say, 150.
                                        dtckol.DefaultView.RowFilter = " code_g=" & Val(dtx.Rows(j).Item("code_g_daramad").ToString) & " and code_k=" & Val(dtx.Rows(j).Item("code_k_daramad").ToString) & " and code_m=" & Val(dtx.Rows(j).Item("code_m_daramad").ToString) & " and code_t=" & Val(dtx.Rows(j).Item("code_t_daramad").ToString) & " and code_t2=" & Val(dtx.Rows(j).Item("code_t2_daramad").ToString)

                                        Dim dtckol2 As New DataTable
                                        dtckol2 = dttafc
                                        dtckol2.DefaultView.RowFilter = ""
                                        ' With code_h 150 in the example, the sheet row with
                                        ' code_h01 150 gives code_h02, say 210. The filter is
                                        ' built without quotes, so a non-numeric code_h makes the
                                        ' filter fail and sends the line to the fallback.
                                        dtckol2.DefaultView.RowFilter = " code_h01=" & Trim(dtckol.DefaultView.Item(0).Item("code_h").ToString)

                                        Dim dtckol3 As New DataTable
                                        dtckol3 = dtt
                                        dtckol3.DefaultView.RowFilter = ""
                                        ' The current-year code_hasab row with code_h 210 supplies
                                        ' the new five codes, say 7, 4, 1, 0, 0. If any of the
                                        ' three lookups has no row, DefaultView.Item(0) throws and
                                        ' the catch below runs.
                                        dtckol3.DefaultView.RowFilter = " code_h=" & Trim(dtckol2.DefaultView.Item(0).Item("code_h02").ToString)

                                        ' Parameters are added only after all three lookups
                                        ' succeed. A failed lookup therefore reaches the fallback
                                        ' with none of these five parameters added yet, and the
                                        ' fallback can add them without duplicates.
                                        cmd223.Parameters.AddWithValue("@code_g_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_g").ToString))
                                        cmd223.Parameters.AddWithValue("@code_k_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_k").ToString))
                                        cmd223.Parameters.AddWithValue("@code_m_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_m").ToString))
                                        cmd223.Parameters.AddWithValue("@code_t_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_t").ToString))
                                        cmd223.Parameters.AddWithValue("@code_t2_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_t2").ToString))

                                        codg = Val(dtckol3.DefaultView.Item(0).Item("code_g").ToString)
                                        codk = Val(dtckol3.DefaultView.Item(0).Item("code_k").ToString)
                                        codm = Val(dtckol3.DefaultView.Item(0).Item("code_m").ToString)
                                        codt = Val(dtckol3.DefaultView.Item(0).Item("code_t").ToString)
                                        codt2 = Val(dtckol3.DefaultView.Item(0).Item("code_t2").ToString)

                                    Catch ex As Exception
                                        ' Jumps to label b0 in the Else branch, so a line whose
                                        ' mapping cannot be resolved keeps its original codes
                                        ' instead of being dropped.
                                        GoTo b0
                                    End Try
                                Else
b0:
                                    ' Fallback path: the original source codes are used as they
                                    ' are, both for the parameters and for codg to codt2.
                                    cmd223.Parameters.AddWithValue("@code_g_daramad", Val(dtx.Rows(j).Item("code_g_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_k_daramad", Val(dtx.Rows(j).Item("code_k_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_m_daramad", Val(dtx.Rows(j).Item("code_m_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_t_daramad", Val(dtx.Rows(j).Item("code_t_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_t2_daramad", Val(dtx.Rows(j).Item("code_t2_daramad").ToString))

                                    codg = Val(dtx.Rows(j).Item("code_g_daramad").ToString)
                                    codk = Val(dtx.Rows(j).Item("code_k_daramad").ToString)
                                    codm = Val(dtx.Rows(j).Item("code_m_daramad").ToString)
                                    codt = Val(dtx.Rows(j).Item("code_t_daramad").ToString)
                                    codt2 = Val(dtx.Rows(j).Item("code_t2_daramad").ToString)

                                End If
                                ' salmali is sent unconverted here, while the daryaft2 insert
                                ' above also sends set_data.id_salmali as it stands.
                                cmd223.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                cmd223.Parameters.AddWithValue("@mablag_chek", Val(dtx.Rows(j).Item("mablag_chek").ToString))
                                cmd223.Parameters.AddWithValue("@code_gv_daramad", Val(dtx.Rows(j).Item("code_gv_daramad").ToString))
                                cmd223.Parameters.AddWithValue("@code_zv_daramad", Val(dtx.Rows(j).Item("code_zv_daramad").ToString))
                                cmd223.Parameters.AddWithValue("@code_a", code_a)
                                cmd223.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd223.Parameters.AddWithValue("@code_b", code_b)
                                cmd223.Parameters.AddWithValue("@code_da", code_da)
                                cmd223.Parameters.AddWithValue("@code_dy", code_dy)
                                Try
                                    ' If the insert throws, the amount is added to an existing
                                    ' current-year row with the same maxId, gv, zv and final
                                    ' codes. This update uses codg to codt2, so remapped lines
                                    ' merge under their new codes. For example, if two lines of
                                    ' 500 and 300 map to the same codes and the second insert is
                                    ' refused, that row ends at 800.
                                    cmd223.ExecuteNonQuery()
                                Catch ex As Exception
                                    objDbfunctions.FunQry("update daryaft_daramad set mablag_chek=mablag_chek+" & Val(dtx.Rows(j).Item("mablag_chek").ToString) & " where code_gv_daramad='" & Val(dtx.Rows(j).Item("code_gv_daramad").ToString) & "' and code_zv_daramad='" & Val(dtx.Rows(j).Item("code_zv_daramad").ToString) & "' and  code_g_daramad='" & codg & "' and code_k_daramad='" & codk & "' and code_m_daramad='" & codm & "' and code_t_daramad='" & codt & "' and  code_t2_daramad='" & codt2 & "' and  salmali='" & set_data.id_salmali & "' and id='" & maxId & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                                End Try


                            Next
                        End If

                        '-----------------------------------------------------------------------------
                        Dim dtxa As New DataTable

                        ' The date-change history of the source cheque is copied by old id and
                        ' reattached to maxId.
                        dtxa = objDbfunctions.FunQry(" select * from daryaft2tarikhtagir where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        If dtxa.Rows.Count > 0 Then
                            For j = 0 To dtxa.Rows.Count - 1
                                Dim cmd25 As New SqlCommand
                                cmd25.Connection = setcon()
                                cmd25.CommandText = "insert into daryaft2tarikhtagir(id, salmali, code_d, r_d, r, datetagir, datetavafogi, tozihat ,  code_a, code_sh, code_b, code_da, code_dy)values(@id, @salmali, @code_d, @r_d, @r, @datetagir, @datetavafogi, @tozihat ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                ' r_d and r come from each history row, not from the section
                                ' counter, so their numbering is kept. code_d is forced to 0 like
                                ' the parent.
                                cmd25.Parameters.AddWithValue("@id", maxId)
                                cmd25.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                                cmd25.Parameters.AddWithValue("@code_d", 0)
                                cmd25.Parameters.AddWithValue("@r_d", Val(dtxa.Rows(j).Item("r_d").ToString))
                                cmd25.Parameters.AddWithValue("@r", Val(dtxa.Rows(j).Item("r").ToString))
                                cmd25.Parameters.AddWithValue("@datetagir", (Trim(dtxa.Rows(j).Item("datetagir").ToString)))
                                cmd25.Parameters.AddWithValue("@datetavafogi", (Trim(dtxa.Rows(j).Item("datetavafogi").ToString)))
                                cmd25.Parameters.AddWithValue("@tozihat", (Trim(dtxa.Rows(j).Item("tozihat").ToString)))
                                cmd25.Parameters.AddWithValue("@code_a", code_a)
                                cmd25.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd25.Parameters.AddWithValue("@code_b", code_b)
                                cmd25.Parameters.AddWithValue("@code_da", code_da)
                                cmd25.Parameters.AddWithValue("@code_dy", code_dy)
                                ' No per-row Try. A failure here jumps to this section's outer
                                ' catch, which skips the remaining cheques.
                                cmd25.ExecuteNonQuery()
                            Next
                        End If

                    Next
                End If
            Catch ex As Exception

            End Try
            '---------------------------nagde_vagozari_bank-----------------------------
            Try
                ' Second Try block: source-year daryaft2 rows in state nazdebank. Cheques already
                ' carried (same code_d 0, sh_chek, date_chek and sh_jari) are excluded in the same
                ' way as above.
                dta = objDbfunctions.FunQry("SELECT    *  FROM         daryaft2 as a where  vaziat='nazdebank'  and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                    "    and sh_chek not in(select sh_chek from daryaft2  where  code_d='0' and sh_chek=a.sh_chek and date_chek=a.date_chek  and sh_jari=a.sh_jari and   salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  ", DataType.DataTable)


                If dta.Rows.Count > 0 Then
                    ' r restarts at 1 only when this section has rows, so nazdebank cheques are
                    ' numbered on their own.
                    r = 1
                    Dim dtownb As New DataTable
                    Dim dtownbt As New DataTable
                    ' Looks up the current year's default account codes in pish_farz by a fixed
                    ' Persian name passed through toPersianSQL. These five codes replace the
                    ' source cheque's code_*_h_a values for every copied row.
                    dtownb = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where salmali='" & set_data.id_salmali & "'  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & toPersianSQL(" name_h=N'اسناد دريافتني نزد بانکها' "), DataType.DataTable)
                    ' If no pish_farz row matches, a SELECT of literal zeros yields one row.
                    ' Rows(0) below then always exists, and the codes become 0 instead of raising
                    ' an error.
                    If dtownb.Rows.Count < 1 Then dtownb = objDbfunctions.FunQry("SELECT     0 as code_g, 0 as code_k, 0 as code_m, 0 as code_t, 0 as code_t2  ", DataType.DataTable)
                    ' A second pish_farz name supplies the code_*_t_a replacement, with the same
                    ' zero fallback.
                    dtownbt = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where  salmali='" & set_data.id_salmali & "'  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & toPersianSQL("name_h=N'طرف اسناد دريافتني نزد بانکها' "), DataType.DataTable)
                    If dtownbt.Rows.Count < 1 Then dtownbt = objDbfunctions.FunQry("SELECT     0 as code_g, 0 as code_k, 0 as code_m, 0 as code_t, 0 as code_t2  ", DataType.DataTable)

                    For i = 0 To dta.Rows.Count - 1

                        Dim cmd43 As New SqlCommand
                        cmd43.Connection = setcon()
                        cmd43.CommandText = "insert into daryaft2(noe_chekA,salmali,code_d,r,shomare_parvand,code_bank_shobe, code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a,code_g_bank, code_k_bank, code_m_bank, code_t_bank, code_t2_bank, mablag_chek, sh_chek, date_chek, sh_jari, noe_chek, noe,salmali_aval,sabt,vaziat,vaziat_farsi,date_daryaft,saheb_chek ,  code_a, code_sh, code_b, code_da, code_dy)values(@noe_chekA,@salmali,@code_d,@r,@shomare_parvand,@code_bank_shobe, @code_g_h_a, @code_k_h_a,  @code_m_h_a, @code_t_h_a, @code_t2_h_a, @code_gv_h_a, @code_zv_h_a, @code_g_t_a, @code_k_t_a, @code_m_t_a, @code_t_t_a, @code_t2_t_a, @code_gv_t_a,@code_zv_t_a,@code_g_bank,@code_k_bank,@code_m_bank,@code_t_bank,@code_t2_bank,@mablag_chek,@sh_chek,@date_chek,@sh_jari,@noe_chek,@noe,@salmali_aval,@sabt,@vaziat,@vaziat_farsi,@date_daryaft,@saheb_chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

                        cmd43.Parameters.AddWithValue("@noe_chekA", Trim(dta.Rows(i).Item("noe_chekA").ToString))
                        cmd43.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        cmd43.Parameters.AddWithValue("@code_d", 0)
                        cmd43.Parameters.AddWithValue("@r", r)
                        cmd43.Parameters.AddWithValue("@shomare_parvand", Trim(dta.Rows(i).Item("shomare_parvand").ToString))
                        cmd43.Parameters.AddWithValue("@code_bank_shobe", Val(dta.Rows(i).Item("code_bank_shobe").ToString))
                        ' Columns 0 to 4 of dtownb are code_g, code_k, code_m, code_t and code_t2,
                        ' in that select order. code_gv_h_a and code_zv_h_a are still taken from
                        ' the source cheque.
                        cmd43.Parameters.AddWithValue("@code_g_h_a", Val(dtownb.Rows(0).Item(0).ToString))
                        cmd43.Parameters.AddWithValue("@code_k_h_a", Val(dtownb.Rows(0).Item(1).ToString))
                        cmd43.Parameters.AddWithValue("@code_m_h_a", Val(dtownb.Rows(0).Item(2).ToString))
                        cmd43.Parameters.AddWithValue("@code_t_h_a", Val(dtownb.Rows(0).Item(3).ToString))
                        cmd43.Parameters.AddWithValue("@code_t2_h_a", Val(dtownb.Rows(0).Item(4).ToString))
                        cmd43.Parameters.AddWithValue("@code_gv_h_a", Val(dta.Rows(i).Item("code_gv_h_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_zv_h_a", Val(dta.Rows(i).Item("code_zv_h_a").ToString))
                        ' The code_*_t_a codes come from dtownbt, and gv/zv again from the source
                        ' cheque.
                        cmd43.Parameters.AddWithValue("@code_g_t_a", Val(dtownbt.Rows(0).Item(0).ToString))
                        cmd43.Parameters.AddWithValue("@code_k_t_a", Val(dtownbt.Rows(0).Item(1).ToString))
                        cmd43.Parameters.AddWithValue("@code_m_t_a", Val(dtownbt.Rows(0).Item(2).ToString))
                        cmd43.Parameters.AddWithValue("@code_t_t_a", Val(dtownbt.Rows(0).Item(3).ToString))
                        cmd43.Parameters.AddWithValue("@code_t2_t_a", Val(dtownbt.Rows(0).Item(4).ToString))
                        cmd43.Parameters.AddWithValue("@code_gv_t_a", Val(dta.Rows(i).Item("code_gv_t_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_zv_t_a", Val(dta.Rows(i).Item("code_zv_t_a").ToString))
                        ' A positive source code_g_bank means the cheque already carries its bank
                        ' codes, so all five are copied. Otherwise they are looked up in
                        ' nagde_vagozari_daryafty_show, and zeros are used if that finds nothing.
                        If Val(dta.Rows(i).Item("code_g_bank").ToString) > 0 Then
                            cmd43.Parameters.AddWithValue("@code_g_bank", Val(dta.Rows(i).Item("code_g_bank").ToString))
                            cmd43.Parameters.AddWithValue("@code_k_bank", Val(dta.Rows(i).Item("code_k_bank").ToString))
                            cmd43.Parameters.AddWithValue("@code_m_bank", Val(dta.Rows(i).Item("code_m_bank").ToString))
                            cmd43.Parameters.AddWithValue("@code_t_bank", Val(dta.Rows(i).Item("code_t_bank").ToString))
                            cmd43.Parameters.AddWithValue("@code_t2_bank", Val(dta.Rows(i).Item("code_t2_bank").ToString))
                        Else
                            Dim dtdb As New DataTable
                            ' This lookup filters only by the source id and source year, with no
                            ' scope fields, and uses the first row returned.
                            dtdb = objDbfunctions.FunQry("select code_gb,code_kb,code_mb,code_tb,code_t2b from nagde_vagozari_daryafty_show where id ='" & Val(dta.Rows(i).Item("id").ToString) & "' and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'", DataType.DataTable)
                            If dtdb.Rows.Count > 0 Then
                                cmd43.Parameters.AddWithValue("@code_g_bank", Val(dtdb.Rows(0).Item("code_gb").ToString))
                                cmd43.Parameters.AddWithValue("@code_k_bank", Val(dtdb.Rows(0).Item("code_kb").ToString))
                                cmd43.Parameters.AddWithValue("@code_m_bank", Val(dtdb.Rows(0).Item("code_mb").ToString))
                                cmd43.Parameters.AddWithValue("@code_t_bank", Val(dtdb.Rows(0).Item("code_tb").ToString))
                                cmd43.Parameters.AddWithValue("@code_t2_bank", Val(dtdb.Rows(0).Item("code_t2b").ToString))
                            Else
                                ' No bank information anywhere, so all five bank codes go in as 0.
                                cmd43.Parameters.AddWithValue("@code_g_bank", 0)
                                cmd43.Parameters.AddWithValue("@code_k_bank", 0)
                                cmd43.Parameters.AddWithValue("@code_m_bank", 0)
                                cmd43.Parameters.AddWithValue("@code_t_bank", 0)
                                cmd43.Parameters.AddWithValue("@code_t2_bank", 0)
                            End If

                        End If

                        cmd43.Parameters.AddWithValue("@mablag_chek", Val(dta.Rows(i).Item("mablag_chek").ToString))
                        cmd43.Parameters.AddWithValue("@sh_chek", Trim(dta.Rows(i).Item("sh_chek").ToString))
                        cmd43.Parameters.AddWithValue("@date_chek", Trim(dta.Rows(i).Item("date_chek").ToString))
                        cmd43.Parameters.AddWithValue("@sh_jari", Trim(dta.Rows(i).Item("sh_jari").ToString))
                        cmd43.Parameters.AddWithValue("@noe_chek", Trim(dta.Rows(i).Item("noe_chek").ToString))
                        ' noe 3 and state nazdebank with its display text mark rows from this
                        ' section. salmali_aval is still the source year.
                        cmd43.Parameters.AddWithValue("@noe", 3)
                        cmd43.Parameters.AddWithValue("@salmali_aval", Val(dtab.Rows(0).Item(0).ToString))
                        cmd43.Parameters.AddWithValue("@sabt", 1)
                        cmd43.Parameters.AddWithValue("@vaziat", "nazdebank")
                        cmd43.Parameters.AddWithValue("@vaziat_farsi", "نزد بانک")
                        cmd43.Parameters.AddWithValue("@date_daryaft", Trim(dta.Rows(i).Item("date_daryaft").ToString))
                        cmd43.Parameters.AddWithValue("@saheb_chek", Trim(dta.Rows(i).Item("saheb_chek").ToString))

                        cmd43.Parameters.AddWithValue("@code_a", code_a)
                        cmd43.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd43.Parameters.AddWithValue("@code_b", code_b)
                        cmd43.Parameters.AddWithValue("@code_da", code_da)
                        cmd43.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd43.ExecuteNonQuery()

                        ' The counter rises after each nazdebank insert: 1, 2, 3 and so on.
                        r += 1
                        Dim dtx As New DataTable
                        Dim dtxn As New DataTable
                        Dim maxId As Integer = 1

                        ' Same way of finding maxId as in the nazdesandog section. The newest
                        ' current-year row with this sh_chek is taken as the one just inserted.
                        dtxn = objDbfunctions.FunQry("select max(id) from daryaft2 where sh_chek='" & Replace(Trim(dta.Rows(i).Item("sh_chek").ToString), "'", "''") & "' and  salmali='" & set_data.id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        If dtxn.Rows.Count > 0 Then
                            maxId = Val(dtxn.Rows(0).Item(0).ToString)
                        End If


                        ' Daramad lines go through the same remap and the same insert-or-add logic
                        ' as in the nazdesandog section, under this cheque's maxId.
                        dtx = objDbfunctions.FunQry(" select * from daryaft_daramad where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        If dtx.Rows.Count > 0 Then
                            For j = 0 To dtx.Rows.Count - 1

                                Dim cmd223 As New SqlCommand
                                cmd223.Connection = setcon()
                                cmd223.CommandText = "insert into daryaft_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek,@code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                cmd223.Parameters.AddWithValue("@id", maxId)

                                Dim codg As Integer = 0
                                Dim codk As Integer = 0
                                Dim codm As Integer = 0
                                Dim codt As Integer = 0
                                Dim codt2 As Integer = 0
                                ' Same remap conditions as above. dtcode, dttafc and dtt are
                                ' shared with the earlier section, so each filter is cleared
                                ' before use.
                                If ((set_narmafzar.NoeMali = 1 And set_data.salmali > 1401 And Val(dtx.Rows(j).Item("code_g_daramad").ToString) = 7) Or (set_narmafzar.NoeMali = 3 And set_data.salmali > 1401 And Val(dtx.Rows(j).Item("code_g_daramad").ToString) = 6)) And dtcode.Rows.Count > 0 And dttafc.Rows.Count > 0 And dtt.Rows.Count > 0 Then
                                    Try
                                        Dim dtckol As New DataTable
                                        dtckol = dtcode
                                        dtckol.DefaultView.RowFilter = ""
                                        dtckol.DefaultView.RowFilter = " code_g=" & Val(dtx.Rows(j).Item("code_g_daramad").ToString) & " and code_k=" & Val(dtx.Rows(j).Item("code_k_daramad").ToString) & " and code_m=" & Val(dtx.Rows(j).Item("code_m_daramad").ToString) & " and code_t=" & Val(dtx.Rows(j).Item("code_t_daramad").ToString) & " and code_t2=" & Val(dtx.Rows(j).Item("code_t2_daramad").ToString)

                                        Dim dtckol2 As New DataTable
                                        dtckol2 = dttafc
                                        dtckol2.DefaultView.RowFilter = ""
                                        dtckol2.DefaultView.RowFilter = " code_h01=" & Trim(dtckol.DefaultView.Item(0).Item("code_h").ToString)

                                        Dim dtckol3 As New DataTable
                                        dtckol3 = dtt
                                        dtckol3.DefaultView.RowFilter = ""
                                        dtckol3.DefaultView.RowFilter = " code_h=" & Trim(dtckol2.DefaultView.Item(0).Item("code_h02").ToString)

                                        cmd223.Parameters.AddWithValue("@code_g_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_g").ToString))
                                        cmd223.Parameters.AddWithValue("@code_k_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_k").ToString))
                                        cmd223.Parameters.AddWithValue("@code_m_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_m").ToString))
                                        cmd223.Parameters.AddWithValue("@code_t_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_t").ToString))
                                        cmd223.Parameters.AddWithValue("@code_t2_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_t2").ToString))

                                        codg = Val(dtckol3.DefaultView.Item(0).Item("code_g").ToString)
                                        codk = Val(dtckol3.DefaultView.Item(0).Item("code_k").ToString)
                                        codm = Val(dtckol3.DefaultView.Item(0).Item("code_m").ToString)
                                        codt = Val(dtckol3.DefaultView.Item(0).Item("code_t").ToString)
                                        codt2 = Val(dtckol3.DefaultView.Item(0).Item("code_t2").ToString)

                                    Catch ex As Exception
                                        ' Unresolved mapping: jump to label b and keep the
                                        ' original codes.
                                        GoTo b
                                    End Try
                                Else
b:
                                    cmd223.Parameters.AddWithValue("@code_g_daramad", Val(dtx.Rows(j).Item("code_g_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_k_daramad", Val(dtx.Rows(j).Item("code_k_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_m_daramad", Val(dtx.Rows(j).Item("code_m_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_t_daramad", Val(dtx.Rows(j).Item("code_t_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_t2_daramad", Val(dtx.Rows(j).Item("code_t2_daramad").ToString))
                                    codg = Val(dtx.Rows(j).Item("code_g_daramad").ToString)
                                    codk = Val(dtx.Rows(j).Item("code_k_daramad").ToString)
                                    codm = Val(dtx.Rows(j).Item("code_m_daramad").ToString)
                                    codt = Val(dtx.Rows(j).Item("code_t_daramad").ToString)
                                    codt2 = Val(dtx.Rows(j).Item("code_t2_daramad").ToString)

                                End If
                                cmd223.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                cmd223.Parameters.AddWithValue("@mablag_chek", (Val(dtx.Rows(j).Item("mablag_chek").ToString)))
                                cmd223.Parameters.AddWithValue("@code_gv_daramad", Val(dtx.Rows(j).Item("code_gv_daramad").ToString))
                                cmd223.Parameters.AddWithValue("@code_zv_daramad", Val(dtx.Rows(j).Item("code_zv_daramad").ToString))
                                cmd223.Parameters.AddWithValue("@code_a", code_a)
                                cmd223.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd223.Parameters.AddWithValue("@code_b", code_b)
                                cmd223.Parameters.AddWithValue("@code_da", code_da)
                                cmd223.Parameters.AddWithValue("@code_dy", code_dy)
                                Try
                                    cmd223.ExecuteNonQuery()
                                Catch ex As Exception
                                    ' Add-to-existing fallback as in the nazdesandog section,
                                    ' matched on maxId and the final codes.
                                    objDbfunctions.FunQry("update daryaft_daramad set mablag_chek=mablag_chek+" & Val(dtx.Rows(j).Item("mablag_chek").ToString) & " where code_gv_daramad='" & Val(dtx.Rows(j).Item("code_gv_daramad").ToString) & "' and code_zv_daramad='" & Val(dtx.Rows(j).Item("code_zv_daramad").ToString) & "' and  code_g_daramad='" & codg & "' and code_k_daramad='" & codk & "' and code_m_daramad='" & codm & "' and code_t_daramad='" & codt & "' and  code_t2_daramad='" & codt2 & "' and  salmali='" & set_data.id_salmali & "' and id='" & maxId & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                                End Try


                            Next
                        End If
                        ' Only the latest nagde_vagozari_bank row of the source cheque is copied:
                        ' the one with the largest id_r for that id, year and scope. Earlier rows
                        ' for the same cheque stay behind.
                        dtx = objDbfunctions.FunQry(" select * from nagde_vagozari_bank where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and id_r in( select max(id_r) from nagde_vagozari_bank where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )", DataType.DataTable)
                        If dtx.Rows.Count > 0 Then
                            For j = 0 To dtx.Rows.Count - 1
                                Dim cmd23 As New SqlCommand
                                cmd23.Connection = setcon()
                                cmd23.CommandText = "insert into nagde_vagozari_bank ( salmali, code, id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_g_bankr, code_k_bankr, code_m_bankr,  code_t_bankr, code_t2_bankr, noe_form ,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy) values( @salmali, @code, @id, @code_g_daramad, @code_k_daramad, @code_m_daramad, @code_t_daramad, @code_t2_daramad, @code_g_bankr, @code_k_bankr, @code_m_bankr,  @code_t_bankr, @code_t2_bankr, @noe_form,@code_gv_daramad,@code_zv_daramad  ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                cmd23.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                ' code is set to 0 and id to maxId, so the copied row hangs off
                                ' the new daryaft2 row.
                                cmd23.Parameters.AddWithValue("@code", 0)
                                cmd23.Parameters.AddWithValue("@id", maxId)

                                Dim codg As Integer = 0
                                Dim codk As Integer = 0
                                Dim codm As Integer = 0
                                Dim codt As Integer = 0
                                Dim codt2 As Integer = 0
                                ' The daramad codes of the nagde_vagozari_bank row are remapped by
                                ' the same three-table chain. Failures jump to b1.
                                If ((set_narmafzar.NoeMali = 1 And set_data.salmali > 1401 And Val(dtx.Rows(j).Item("code_g_daramad").ToString) = 7) Or (set_narmafzar.NoeMali = 3 And set_data.salmali > 1401 And Val(dtx.Rows(j).Item("code_g_daramad").ToString) = 6)) And dtcode.Rows.Count > 0 And dttafc.Rows.Count > 0 And dtt.Rows.Count > 0 Then
                                    Try
                                        Dim dtckol As New DataTable
                                        dtckol = dtcode
                                        dtckol.DefaultView.RowFilter = ""
                                        dtckol.DefaultView.RowFilter = " code_g=" & Val(dtx.Rows(j).Item("code_g_daramad").ToString) & " and code_k=" & Val(dtx.Rows(j).Item("code_k_daramad").ToString) & " and code_m=" & Val(dtx.Rows(j).Item("code_m_daramad").ToString) & " and code_t=" & Val(dtx.Rows(j).Item("code_t_daramad").ToString) & " and code_t2=" & Val(dtx.Rows(j).Item("code_t2_daramad").ToString)

                                        Dim dtckol2 As New DataTable
                                        dtckol2 = dttafc
                                        dtckol2.DefaultView.RowFilter = ""
                                        dtckol2.DefaultView.RowFilter = " code_h01=" & Trim(dtckol.DefaultView.Item(0).Item("code_h").ToString)

                                        Dim dtckol3 As New DataTable
                                        dtckol3 = dtt
                                        dtckol3.DefaultView.RowFilter = ""
                                        dtckol3.DefaultView.RowFilter = " code_h=" & Trim(dtckol2.DefaultView.Item(0).Item("code_h02").ToString)

                                        cmd23.Parameters.AddWithValue("@code_g_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_g").ToString))
                                        cmd23.Parameters.AddWithValue("@code_k_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_k").ToString))
                                        cmd23.Parameters.AddWithValue("@code_m_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_m").ToString))
                                        cmd23.Parameters.AddWithValue("@code_t_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_t").ToString))
                                        cmd23.Parameters.AddWithValue("@code_t2_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_t2").ToString))

                                        codg = Val(dtckol3.DefaultView.Item(0).Item("code_g").ToString)
                                        codk = Val(dtckol3.DefaultView.Item(0).Item("code_k").ToString)
                                        codm = Val(dtckol3.DefaultView.Item(0).Item("code_m").ToString)
                                        codt = Val(dtckol3.DefaultView.Item(0).Item("code_t").ToString)
                                        codt2 = Val(dtckol3.DefaultView.Item(0).Item("code_t2").ToString)

                                    Catch ex As Exception
                                        GoTo b1
                                    End Try
                                Else
b1:
                                    cmd23.Parameters.AddWithValue("@code_g_daramad", Val(dtx.Rows(j).Item("code_g_daramad").ToString))
                                    cmd23.Parameters.AddWithValue("@code_k_daramad", Val(dtx.Rows(j).Item("code_k_daramad").ToString))
                                    cmd23.Parameters.AddWithValue("@code_m_daramad", Val(dtx.Rows(j).Item("code_m_daramad").ToString))
                                    cmd23.Parameters.AddWithValue("@code_t_daramad", Val(dtx.Rows(j).Item("code_t_daramad").ToString))
                                    cmd23.Parameters.AddWithValue("@code_t2_daramad", Val(dtx.Rows(j).Item("code_t2_daramad").ToString))

                                    codg = Val(dtx.Rows(j).Item("code_g_daramad").ToString)
                                    codk = Val(dtx.Rows(j).Item("code_k_daramad").ToString)
                                    codm = Val(dtx.Rows(j).Item("code_m_daramad").ToString)
                                    codt = Val(dtx.Rows(j).Item("code_t_daramad").ToString)
                                    codt2 = Val(dtx.Rows(j).Item("code_t2_daramad").ToString)

                                End If
                                ' Bank-side codes (the _bankr columns) are copied unchanged. The
                                ' remap applies only to the daramad codes.
                                cmd23.Parameters.AddWithValue("@code_g_bankr", Val(dtx.Rows(j).Item("code_g_bankr").ToString))
                                cmd23.Parameters.AddWithValue("@code_k_bankr", Val(dtx.Rows(j).Item("code_k_bankr").ToString))
                                cmd23.Parameters.AddWithValue("@code_m_bankr", Val(dtx.Rows(j).Item("code_m_bankr").ToString))
                                cmd23.Parameters.AddWithValue("@code_t_bankr", Val(dtx.Rows(j).Item("code_t_bankr").ToString))
                                cmd23.Parameters.AddWithValue("@code_t2_bankr", Val(dtx.Rows(j).Item("code_t2_bankr").ToString))
                                ' noe_form -1 tags rows written by the nazdebank carry-over. The
                                ' bargashti section uses -2.
                                cmd23.Parameters.AddWithValue("@noe_form", -1)
                                cmd23.Parameters.AddWithValue("@code_gv_daramad", Val(dtx.Rows(j).Item("code_gv_daramad").ToString))
                                cmd23.Parameters.AddWithValue("@code_zv_daramad", Val(dtx.Rows(j).Item("code_zv_daramad").ToString))
                                cmd23.Parameters.AddWithValue("@code_a", code_a)
                                cmd23.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd23.Parameters.AddWithValue("@code_b", code_b)
                                cmd23.Parameters.AddWithValue("@code_da", code_da)
                                cmd23.Parameters.AddWithValue("@code_dy", code_dy)

                                Try
                                    ' A failed insert is dropped without notice. Unlike
                                    ' daryaft_daramad, there is no update that adds the values to
                                    ' an existing row.
                                    cmd23.ExecuteNonQuery()
                                Catch ex As Exception

                                End Try


                            Next
                        End If
                        '-----------------------------------------------------------------------------
                        Dim dtxa As New DataTable

                        ' The history rows of the nazdebank cheque are copied to maxId in the same
                        ' way as for nazdesandog.
                        dtxa = objDbfunctions.FunQry(" select * from daryaft2tarikhtagir where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        If dtxa.Rows.Count > 0 Then
                            For j = 0 To dtxa.Rows.Count - 1
                                Dim cmd25 As New SqlCommand
                                cmd25.Connection = setcon()
                                cmd25.CommandText = "insert into daryaft2tarikhtagir(id, salmali, code_d, r_d, r, datetagir, datetavafogi, tozihat ,  code_a, code_sh, code_b, code_da, code_dy)values(@id, @salmali, @code_d, @r_d, @r, @datetagir, @datetavafogi, @tozihat ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                cmd25.Parameters.AddWithValue("@id", maxId)
                                cmd25.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                                cmd25.Parameters.AddWithValue("@code_d", 0)
                                cmd25.Parameters.AddWithValue("@r_d", Val(dtxa.Rows(j).Item("r_d").ToString))
                                cmd25.Parameters.AddWithValue("@r", Val(dtxa.Rows(j).Item("r").ToString))
                                cmd25.Parameters.AddWithValue("@datetagir", (Trim(dtxa.Rows(j).Item("datetagir").ToString)))
                                cmd25.Parameters.AddWithValue("@datetavafogi", (Trim(dtxa.Rows(j).Item("datetavafogi").ToString)))
                                cmd25.Parameters.AddWithValue("@tozihat", (Trim(dtxa.Rows(j).Item("tozihat").ToString)))
                                cmd25.Parameters.AddWithValue("@code_a", code_a)
                                cmd25.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd25.Parameters.AddWithValue("@code_b", code_b)
                                cmd25.Parameters.AddWithValue("@code_da", code_da)
                                cmd25.Parameters.AddWithValue("@code_dy", code_dy)
                                ' No per-row Try. An error here ends the nazdebank section at its
                                ' outer catch.
                                cmd25.ExecuteNonQuery()
                            Next
                        End If

                    Next
                End If
            Catch ex As Exception

            End Try
            '------------------------bargashti--------------------------------
            Try

                ' Third Try block: source-year daryaft2 rows in state bargashti that are not yet
                ' carried, with the same three-value exclusion.
                dta = objDbfunctions.FunQry("SELECT   *  FROM         daryaft2 as a  where vaziat='bargashti'   and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and sh_chek not in(select sh_chek from daryaft2  where  code_d='0' and sh_chek=a.sh_chek and date_chek=a.date_chek  and sh_jari=a.sh_jari and   salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )   ", DataType.DataTable)


                If dta.Rows.Count > 0 Then
                    ' Numbering restarts at 1 for the bargashti cheques.
                    r = 1
                    Dim dtownb As New DataTable
                    Dim dtownbt As New DataTable
                    ' A different pish_farz name supplies the code_*_h_a replacement for this
                    ' state, with the same zero-row fallback.
                    dtownb = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where salmali='" & set_data.id_salmali & "'  and    code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & toPersianSQL("name_h=N'اسناد دريافتني برگشتي' "), DataType.DataTable)
                    If dtownb.Rows.Count < 1 Then dtownb = objDbfunctions.FunQry("SELECT     0 as code_g, 0 as code_k, 0 as code_m, 0 as code_t, 0 as code_t2  ", DataType.DataTable)
                    ' A different pish_farz name supplies the code_*_t_a replacement. It falls
                    ' back to zeros when the name is not found.
                    dtownbt = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where  salmali='" & set_data.id_salmali & "'  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & toPersianSQL("name_h=N'طرف اسناد دريافتني برگشتي' "), DataType.DataTable)
                    If dtownbt.Rows.Count < 1 Then dtownbt = objDbfunctions.FunQry("SELECT     0 as code_g, 0 as code_k, 0 as code_m, 0 as code_t, 0 as code_t2  ", DataType.DataTable)

                    For i = 0 To dta.Rows.Count - 1

                        Dim cmd43 As New SqlCommand
                        cmd43.Connection = setcon()
                        cmd43.CommandText = "insert into daryaft2(noe_chekA,salmali,code_d,r,shomare_parvand,code_bank_shobe, code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a,code_g_bank, code_k_bank, code_m_bank, code_t_bank, code_t2_bank, mablag_chek, sh_chek, date_chek, sh_jari, noe_chek, noe,salmali_aval,sabt,vaziat,vaziat_farsi,date_daryaft,saheb_chek ,  code_a, code_sh, code_b, code_da, code_dy)values(@noe_chekA,@salmali,@code_d,@r,@shomare_parvand,@code_bank_shobe, @code_g_h_a, @code_k_h_a,  @code_m_h_a, @code_t_h_a, @code_t2_h_a, @code_gv_h_a, @code_zv_h_a, @code_g_t_a, @code_k_t_a, @code_m_t_a, @code_t_t_a, @code_t2_t_a, @code_gv_t_a,@code_zv_t_a,@code_g_bank,@code_k_bank,@code_m_bank,@code_t_bank,@code_t2_bank,@mablag_chek,@sh_chek,@date_chek,@sh_jari,@noe_chek,@noe,@salmali_aval,@sabt,@vaziat,@vaziat_farsi,@date_daryaft,@saheb_chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

                        cmd43.Parameters.AddWithValue("@noe_chekA", Trim(dta.Rows(i).Item("noe_chekA").ToString))
                        cmd43.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        cmd43.Parameters.AddWithValue("@code_d", 0)
                        cmd43.Parameters.AddWithValue("@r", r)
                        cmd43.Parameters.AddWithValue("@shomare_parvand", Trim(dta.Rows(i).Item("shomare_parvand").ToString))
                        cmd43.Parameters.AddWithValue("@code_bank_shobe", Val(dta.Rows(i).Item("code_bank_shobe").ToString))
                        cmd43.Parameters.AddWithValue("@code_g_h_a", Val(dtownb.Rows(0).Item(0).ToString))
                        cmd43.Parameters.AddWithValue("@code_k_h_a", Val(dtownb.Rows(0).Item(1).ToString))
                        cmd43.Parameters.AddWithValue("@code_m_h_a", Val(dtownb.Rows(0).Item(2).ToString))
                        cmd43.Parameters.AddWithValue("@code_t_h_a", Val(dtownb.Rows(0).Item(3).ToString))
                        cmd43.Parameters.AddWithValue("@code_t2_h_a", Val(dtownb.Rows(0).Item(4).ToString))
                        cmd43.Parameters.AddWithValue("@code_gv_h_a", Val(dta.Rows(i).Item("code_gv_h_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_zv_h_a", Val(dta.Rows(i).Item("code_zv_h_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_g_t_a", Val(dtownbt.Rows(0).Item(0).ToString))
                        cmd43.Parameters.AddWithValue("@code_k_t_a", Val(dtownbt.Rows(0).Item(1).ToString))
                        cmd43.Parameters.AddWithValue("@code_m_t_a", Val(dtownbt.Rows(0).Item(2).ToString))
                        cmd43.Parameters.AddWithValue("@code_t_t_a", Val(dtownbt.Rows(0).Item(3).ToString))
                        cmd43.Parameters.AddWithValue("@code_t2_t_a", Val(dtownbt.Rows(0).Item(4).ToString))
                        cmd43.Parameters.AddWithValue("@code_gv_t_a", Val(dta.Rows(i).Item("code_gv_t_a").ToString))
                        cmd43.Parameters.AddWithValue("@code_zv_t_a", Val(dta.Rows(i).Item("code_zv_t_a").ToString))
                        ' Bank codes are chosen the same way as in nazdebank. Copy them if
                        ' code_g_bank is positive, otherwise look them up, otherwise use zeros.
                        If Val(dta.Rows(i).Item("code_g_bank").ToString) > 0 Then
                            cmd43.Parameters.AddWithValue("@code_g_bank", Val(dta.Rows(i).Item("code_g_bank").ToString))
                            cmd43.Parameters.AddWithValue("@code_k_bank", Val(dta.Rows(i).Item("code_k_bank").ToString))
                            cmd43.Parameters.AddWithValue("@code_m_bank", Val(dta.Rows(i).Item("code_m_bank").ToString))
                            cmd43.Parameters.AddWithValue("@code_t_bank", Val(dta.Rows(i).Item("code_t_bank").ToString))
                            cmd43.Parameters.AddWithValue("@code_t2_bank", Val(dta.Rows(i).Item("code_t2_bank").ToString))
                        Else
                            Dim dtdb As New DataTable
                            ' This lookup also filters by the five scope fields, unlike the
                            ' nazdebank lookup, which uses only id and year.
                            dtdb = objDbfunctions.FunQry("select code_gb,code_kb,code_mb,code_tb,code_t2b from nagde_vagozari_daryafty_show where id ='" & Val(dta.Rows(i).Item("id").ToString) & "' and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            If dtdb.Rows.Count > 0 Then
                                cmd43.Parameters.AddWithValue("@code_g_bank", Val(dtdb.Rows(0).Item("code_gb").ToString))
                                cmd43.Parameters.AddWithValue("@code_k_bank", Val(dtdb.Rows(0).Item("code_kb").ToString))
                                cmd43.Parameters.AddWithValue("@code_m_bank", Val(dtdb.Rows(0).Item("code_mb").ToString))
                                cmd43.Parameters.AddWithValue("@code_t_bank", Val(dtdb.Rows(0).Item("code_tb").ToString))
                                cmd43.Parameters.AddWithValue("@code_t2_bank", Val(dtdb.Rows(0).Item("code_t2b").ToString))
                            Else
                                cmd43.Parameters.AddWithValue("@code_g_bank", 0)
                                cmd43.Parameters.AddWithValue("@code_k_bank", 0)
                                cmd43.Parameters.AddWithValue("@code_m_bank", 0)
                                cmd43.Parameters.AddWithValue("@code_t_bank", 0)
                                cmd43.Parameters.AddWithValue("@code_t2_bank", 0)
                            End If

                        End If

                        cmd43.Parameters.AddWithValue("@mablag_chek", Val(dta.Rows(i).Item("mablag_chek").ToString))
                        cmd43.Parameters.AddWithValue("@sh_chek", Trim(dta.Rows(i).Item("sh_chek").ToString))
                        cmd43.Parameters.AddWithValue("@date_chek", Trim(dta.Rows(i).Item("date_chek").ToString))
                        cmd43.Parameters.AddWithValue("@sh_jari", Trim(dta.Rows(i).Item("sh_jari").ToString))
                        cmd43.Parameters.AddWithValue("@noe_chek", Trim(dta.Rows(i).Item("noe_chek").ToString))
                        ' noe 4 and state bargashti with its display text mark cheques from this
                        ' section.
                        cmd43.Parameters.AddWithValue("@noe", 4)
                        cmd43.Parameters.AddWithValue("@salmali_aval", Val(dtab.Rows(0).Item(0).ToString))
                        cmd43.Parameters.AddWithValue("@sabt", 1)
                        cmd43.Parameters.AddWithValue("@vaziat", "bargashti")
                        cmd43.Parameters.AddWithValue("@vaziat_farsi", "برگشت شده")
                        cmd43.Parameters.AddWithValue("@date_daryaft", Trim(dta.Rows(i).Item("date_daryaft").ToString))
                        cmd43.Parameters.AddWithValue("@saheb_chek", Trim(dta.Rows(i).Item("saheb_chek").ToString))

                        cmd43.Parameters.AddWithValue("@code_a", code_a)
                        cmd43.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd43.Parameters.AddWithValue("@code_b", code_b)
                        cmd43.Parameters.AddWithValue("@code_da", code_da)
                        cmd43.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd43.ExecuteNonQuery()

                        ' Counter for the next bargashti cheque.
                        r += 1


                        Dim dtx As New DataTable
                        Dim dtx2 As New DataTable
                        Dim maxId As Integer = 1

                        ' maxId is found the same way as in the other sections, by the largest id
                        ' with this sh_chek in the current year.
                        dtx2 = objDbfunctions.FunQry("select max(id) from daryaft2 where sh_chek='" & Replace(Trim(dta.Rows(i).Item("sh_chek").ToString), "'", "''") & "' and  salmali='" & set_data.id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        If dtx2.Rows.Count > 0 Then
                            maxId = Val(dtx2.Rows(0).Item(0).ToString)
                        End If


                        dtx = objDbfunctions.FunQry(" select * from daryaft_daramad where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        If dtx.Rows.Count > 0 Then
                            For j = 0 To dtx.Rows.Count - 1

                                Dim cmd223 As New SqlCommand
                                cmd223.Connection = setcon()
                                cmd223.CommandText = "insert into daryaft_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek,@code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                cmd223.Parameters.AddWithValue("@id", maxId)

                                Dim codg As Integer = 0
                                Dim codk As Integer = 0
                                Dim codm As Integer = 0
                                Dim codt As Integer = 0
                                Dim codt2 As Integer = 0
                                ' Same remap check and three-table chain as the earlier sections.
                                ' Failures jump to b3.
                                If ((set_narmafzar.NoeMali = 1 And set_data.salmali > 1401 And Val(dtx.Rows(j).Item("code_g_daramad").ToString) = 7) Or (set_narmafzar.NoeMali = 3 And set_data.salmali > 1401 And Val(dtx.Rows(j).Item("code_g_daramad").ToString) = 6)) And dtcode.Rows.Count > 0 And dttafc.Rows.Count > 0 And dtt.Rows.Count > 0 Then
                                    Try
                                        Dim dtckol As New DataTable
                                        dtckol = dtcode
                                        dtckol.DefaultView.RowFilter = ""
                                        dtckol.DefaultView.RowFilter = " code_g=" & Val(dtx.Rows(j).Item("code_g_daramad").ToString) & " and code_k=" & Val(dtx.Rows(j).Item("code_k_daramad").ToString) & " and code_m=" & Val(dtx.Rows(j).Item("code_m_daramad").ToString) & " and code_t=" & Val(dtx.Rows(j).Item("code_t_daramad").ToString) & " and code_t2=" & Val(dtx.Rows(j).Item("code_t2_daramad").ToString)

                                        Dim dtckol2 As New DataTable
                                        dtckol2 = dttafc
                                        dtckol2.DefaultView.RowFilter = ""
                                        dtckol2.DefaultView.RowFilter = " code_h01=" & Trim(dtckol.DefaultView.Item(0).Item("code_h").ToString)

                                        Dim dtckol3 As New DataTable
                                        dtckol3 = dtt
                                        dtckol3.DefaultView.RowFilter = ""
                                        dtckol3.DefaultView.RowFilter = " code_h=" & Trim(dtckol2.DefaultView.Item(0).Item("code_h02").ToString)

                                        cmd223.Parameters.AddWithValue("@code_g_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_g").ToString))
                                        cmd223.Parameters.AddWithValue("@code_k_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_k").ToString))
                                        cmd223.Parameters.AddWithValue("@code_m_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_m").ToString))
                                        cmd223.Parameters.AddWithValue("@code_t_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_t").ToString))
                                        cmd223.Parameters.AddWithValue("@code_t2_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_t2").ToString))
                                        codg = Val(dtckol3.DefaultView.Item(0).Item("code_g").ToString)
                                        codk = Val(dtckol3.DefaultView.Item(0).Item("code_k").ToString)
                                        codm = Val(dtckol3.DefaultView.Item(0).Item("code_m").ToString)
                                        codt = Val(dtckol3.DefaultView.Item(0).Item("code_t").ToString)
                                        codt2 = Val(dtckol3.DefaultView.Item(0).Item("code_t2").ToString)

                                    Catch ex As Exception
                                        GoTo b3
                                    End Try
                                Else
b3:
                                    cmd223.Parameters.AddWithValue("@code_g_daramad", Val(dtx.Rows(j).Item("code_g_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_k_daramad", Val(dtx.Rows(j).Item("code_k_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_m_daramad", Val(dtx.Rows(j).Item("code_m_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_t_daramad", Val(dtx.Rows(j).Item("code_t_daramad").ToString))
                                    cmd223.Parameters.AddWithValue("@code_t2_daramad", Val(dtx.Rows(j).Item("code_t2_daramad").ToString))

                                    codg = Val(dtx.Rows(j).Item("code_g_daramad").ToString)
                                    codk = Val(dtx.Rows(j).Item("code_k_daramad").ToString)
                                    codm = Val(dtx.Rows(j).Item("code_m_daramad").ToString)
                                    codt = Val(dtx.Rows(j).Item("code_t_daramad").ToString)
                                    codt2 = Val(dtx.Rows(j).Item("code_t2_daramad").ToString)

                                End If

                                cmd223.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                cmd223.Parameters.AddWithValue("@mablag_chek", (Val(dtx.Rows(j).Item("mablag_chek").ToString)))
                                cmd223.Parameters.AddWithValue("@code_gv_daramad", Val(dtx.Rows(j).Item("code_gv_daramad").ToString))
                                cmd223.Parameters.AddWithValue("@code_zv_daramad", Val(dtx.Rows(j).Item("code_zv_daramad").ToString))
                                cmd223.Parameters.AddWithValue("@code_a", code_a)
                                cmd223.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd223.Parameters.AddWithValue("@code_b", code_b)
                                cmd223.Parameters.AddWithValue("@code_da", code_da)
                                cmd223.Parameters.AddWithValue("@code_dy", code_dy)
                                Try
                                    cmd223.ExecuteNonQuery()
                                Catch ex As Exception
                                    ' If the insert fails, the amount is added to the matching
                                    ' current-year row for maxId and the final codes.
                                    objDbfunctions.FunQry("update daryaft_daramad set mablag_chek=mablag_chek+" & Val(dtx.Rows(j).Item("mablag_chek").ToString) & " where code_gv_daramad='" & Val(dtx.Rows(j).Item("code_gv_daramad").ToString) & "' and code_zv_daramad='" & Val(dtx.Rows(j).Item("code_zv_daramad").ToString) & "' and  code_g_daramad='" & codg & "' and code_k_daramad='" & codk & "' and code_m_daramad='" & codm & "' and code_t_daramad='" & codt & "' and  code_t2_daramad='" & codt2 & "' and  salmali='" & set_data.id_salmali & "' and id='" & maxId & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                                End Try


                            Next
                        End If

                        ' As for nazdebank, only the nagde_vagozari_bank row with the highest id_r
                        ' for the source cheque is carried over.
                        dtx = objDbfunctions.FunQry(" select * from nagde_vagozari_bank where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and id_r in( select max(id_r) from nagde_vagozari_bank where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )", DataType.DataTable)
                        If dtx.Rows.Count > 0 Then
                            For j = 0 To dtx.Rows.Count - 1
                                Dim cmd23 As New SqlCommand
                                cmd23.Connection = setcon()
                                cmd23.CommandText = "insert into nagde_vagozari_bank ( salmali, code, id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_g_bankr, code_k_bankr, code_m_bankr,  code_t_bankr, code_t2_bankr, noe_form,code_gv_daramad,code_zv_daramad  ,  code_a, code_sh, code_b, code_da, code_dy) values( @salmali, @code, @id, @code_g_daramad, @code_k_daramad, @code_m_daramad, @code_t_daramad, @code_t2_daramad, @code_g_bankr, @code_k_bankr, @code_m_bankr,  @code_t_bankr, @code_t2_bankr, @noe_form, @code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                cmd23.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                cmd23.Parameters.AddWithValue("@code", 0)
                                cmd23.Parameters.AddWithValue("@id", maxId)

                                Dim codg As Integer = 0
                                Dim codk As Integer = 0
                                Dim codm As Integer = 0
                                Dim codt As Integer = 0
                                Dim codt2 As Integer = 0
                                ' Remap of the bank row's daramad codes. Unresolved lookups jump
                                ' to b2 and keep the source codes.
                                If ((set_narmafzar.NoeMali = 1 And set_data.salmali > 1401 And Val(dtx.Rows(j).Item("code_g_daramad").ToString) = 7) Or (set_narmafzar.NoeMali = 3 And set_data.salmali > 1401 And Val(dtx.Rows(j).Item("code_g_daramad").ToString) = 6)) And dtcode.Rows.Count > 0 And dttafc.Rows.Count > 0 And dtt.Rows.Count > 0 Then
                                    Try
                                        Dim dtckol As New DataTable
                                        dtckol = dtcode
                                        dtckol.DefaultView.RowFilter = ""
                                        dtckol.DefaultView.RowFilter = " code_g=" & Val(dtx.Rows(j).Item("code_g_daramad").ToString) & " and code_k=" & Val(dtx.Rows(j).Item("code_k_daramad").ToString) & " and code_m=" & Val(dtx.Rows(j).Item("code_m_daramad").ToString) & " and code_t=" & Val(dtx.Rows(j).Item("code_t_daramad").ToString) & " and code_t2=" & Val(dtx.Rows(j).Item("code_t2_daramad").ToString)

                                        Dim dtckol2 As New DataTable
                                        dtckol2 = dttafc
                                        dtckol2.DefaultView.RowFilter = ""
                                        dtckol2.DefaultView.RowFilter = " code_h01=" & Trim(dtckol.DefaultView.Item(0).Item("code_h").ToString)

                                        Dim dtckol3 As New DataTable
                                        dtckol3 = dtt
                                        dtckol3.DefaultView.RowFilter = ""
                                        dtckol3.DefaultView.RowFilter = " code_h=" & Trim(dtckol2.DefaultView.Item(0).Item("code_h02").ToString)

                                        cmd23.Parameters.AddWithValue("@code_g_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_g").ToString))
                                        cmd23.Parameters.AddWithValue("@code_k_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_k").ToString))
                                        cmd23.Parameters.AddWithValue("@code_m_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_m").ToString))
                                        cmd23.Parameters.AddWithValue("@code_t_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_t").ToString))
                                        cmd23.Parameters.AddWithValue("@code_t2_daramad", Val(dtckol3.DefaultView.Item(0).Item("code_t2").ToString))

                                        codg = Val(dtckol3.DefaultView.Item(0).Item("code_g").ToString)
                                        codk = Val(dtckol3.DefaultView.Item(0).Item("code_k").ToString)
                                        codm = Val(dtckol3.DefaultView.Item(0).Item("code_m").ToString)
                                        codt = Val(dtckol3.DefaultView.Item(0).Item("code_t").ToString)
                                        codt2 = Val(dtckol3.DefaultView.Item(0).Item("code_t2").ToString)

                                    Catch ex As Exception
                                        GoTo b2
                                    End Try
                                Else
b2:
                                    cmd23.Parameters.AddWithValue("@code_g_daramad", Val(dtx.Rows(j).Item("code_g_daramad").ToString))
                                    cmd23.Parameters.AddWithValue("@code_k_daramad", Val(dtx.Rows(j).Item("code_k_daramad").ToString))
                                    cmd23.Parameters.AddWithValue("@code_m_daramad", Val(dtx.Rows(j).Item("code_m_daramad").ToString))
                                    cmd23.Parameters.AddWithValue("@code_t_daramad", Val(dtx.Rows(j).Item("code_t_daramad").ToString))
                                    cmd23.Parameters.AddWithValue("@code_t2_daramad", Val(dtx.Rows(j).Item("code_t2_daramad").ToString))

                                    codg = Val(dtx.Rows(j).Item("code_g_daramad").ToString)
                                    codk = Val(dtx.Rows(j).Item("code_k_daramad").ToString)
                                    codm = Val(dtx.Rows(j).Item("code_m_daramad").ToString)
                                    codt = Val(dtx.Rows(j).Item("code_t_daramad").ToString)
                                    codt2 = Val(dtx.Rows(j).Item("code_t2_daramad").ToString)

                                End If
                                cmd23.Parameters.AddWithValue("@code_g_bankr", Val(dtx.Rows(j).Item("code_g_bankr").ToString))
                                cmd23.Parameters.AddWithValue("@code_k_bankr", Val(dtx.Rows(j).Item("code_k_bankr").ToString))
                                cmd23.Parameters.AddWithValue("@code_m_bankr", Val(dtx.Rows(j).Item("code_m_bankr").ToString))
                                cmd23.Parameters.AddWithValue("@code_t_bankr", Val(dtx.Rows(j).Item("code_t_bankr").ToString))
                                cmd23.Parameters.AddWithValue("@code_t2_bankr", Val(dtx.Rows(j).Item("code_t2_bankr").ToString))
                                ' noe_form -2 distinguishes rows carried over by the bargashti
                                ' section from the -1 rows of nazdebank.
                                cmd23.Parameters.AddWithValue("@noe_form", -2)
                                cmd23.Parameters.AddWithValue("@code_gv_daramad", Val(dtx.Rows(j).Item("code_gv_daramad").ToString))
                                cmd23.Parameters.AddWithValue("@code_zv_daramad", Val(dtx.Rows(j).Item("code_zv_daramad").ToString))
                                cmd23.Parameters.AddWithValue("@code_a", code_a)
                                cmd23.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd23.Parameters.AddWithValue("@code_b", code_b)
                                cmd23.Parameters.AddWithValue("@code_da", code_da)
                                cmd23.Parameters.AddWithValue("@code_dy", code_dy)

                                Try
                                    ' Insert errors are ignored, with no merge of values.
                                    cmd23.ExecuteNonQuery()
                                Catch ex As Exception

                                End Try


                            Next
                        End If
                        '-----------------------------------------------------------------------------
                        Dim dtxa As New DataTable

                        ' The history rows of the bargashti cheque are reattached to maxId.
                        dtxa = objDbfunctions.FunQry(" select * from daryaft2tarikhtagir where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        If dtxa.Rows.Count > 0 Then
                            For j = 0 To dtxa.Rows.Count - 1
                                Dim cmd25 As New SqlCommand
                                cmd25.Connection = setcon()
                                cmd25.CommandText = "insert into daryaft2tarikhtagir(id, salmali, code_d, r_d, r, datetagir, datetavafogi, tozihat ,  code_a, code_sh, code_b, code_da, code_dy)values(@id, @salmali, @code_d, @r_d, @r, @datetagir, @datetavafogi, @tozihat ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                cmd25.Parameters.AddWithValue("@id", maxId)
                                cmd25.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                                cmd25.Parameters.AddWithValue("@code_d", 0)
                                cmd25.Parameters.AddWithValue("@r_d", Val(dtxa.Rows(j).Item("r_d").ToString))
                                cmd25.Parameters.AddWithValue("@r", Val(dtxa.Rows(j).Item("r").ToString))
                                cmd25.Parameters.AddWithValue("@datetagir", (Trim(dtxa.Rows(j).Item("datetagir").ToString)))
                                cmd25.Parameters.AddWithValue("@datetavafogi", (Trim(dtxa.Rows(j).Item("datetavafogi").ToString)))
                                cmd25.Parameters.AddWithValue("@tozihat", (Trim(dtxa.Rows(j).Item("tozihat").ToString)))
                                cmd25.Parameters.AddWithValue("@code_a", code_a)
                                cmd25.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd25.Parameters.AddWithValue("@code_b", code_b)
                                cmd25.Parameters.AddWithValue("@code_da", code_da)
                                cmd25.Parameters.AddWithValue("@code_dy", code_dy)
                                ' No per-row Try. A failure ends the bargashti section.
                                cmd25.ExecuteNonQuery()
                            Next
                        End If

                    Next
                End If
            Catch ex As Exception

            End Try
            '--------------------------------------------------------------
        End If


        ' The issued-cheque sections lie outside the single-match check. With no matching prior
        ' year sabt_k returns here, so nothing is deleted or copied. With several matches the
        ' first row is used.
        If dtab.Rows.Count = 0 Then Exit Sub
        ' Numbering for the first pardakht2 section starts at 1.
        r = 1
        '--------------------------pardakht-----------------------------------
        Try
            ' One Try covers these deletes and the nazdesandog payment copy. This step removes
            ' current-year pardakht2 rows with code_d 0, unless their id is used as id_chek in
            ' PardakhtAmaliyat2.
            objDbfunctions.FunQry("delete   FROM        pardakht2  where  code_d='0' and   salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                "    and id not in(select id_chek from PardakhtAmaliyat2  where    salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    )    ", DataType.DataTable)

            ' Deletes current-year pardakht_daramad rows whose id is no longer in pardakht2. This
            ' must follow the pardakht2 delete to catch the rows it orphaned.
            objDbfunctions.FunQry("delete   FROM        pardakht_daramad  where     salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                "    and id not in(select id from pardakht2  where    salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    )   ", DataType.DataTable)

            ' Same orphan cleanup for pardakht2tarikhtagir.
            objDbfunctions.FunQry("delete   FROM        pardakht2tarikhtagir  where     salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                "    and id not in(select id from pardakht2  where    salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    )   ", DataType.DataTable)

            '--------------------------pardakht nazde sandog------------------------
            dta = objDbfunctions.FunQry("SELECT    *  FROM        pardakht2 as a where   (vaziat='nazdesandog' ) and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
             " and sh_chek not in(select sh_chek from pardakht2  where  code_d='0' and sh_chek=a.sh_chek and date_chek=a.date_chek  and sh_jari=a.sh_jari and   salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  ", DataType.DataTable)

            ' dta holds source-year pardakht2 rows in state nazdesandog that are not yet carried,
            ' matched on sh_chek, date_chek and sh_jari. Unlike daryaft2, only this one state is
            ' taken in this section.
            If dta.Rows.Count > 0 Then

                ' Inserts one pardakht1 header for the current year. It uses any single
                ' source-year pardakht1 row as a template; TOP(1) has no ORDER BY, so which row is
                ' not fixed. The date becomes set_data.date_roze, and most money and code fields
                ' become 0. code_gv_daramad, shomarePlak, the fish fields, babat and the scope are
                ' copied. The INSERT has no column list, so the select order must match the column
                ' order of pardakht1. If the source year has no pardakht1 row, no header is
                ' written.
                objDbfunctions.FunQry(" insert into  pardakht1  SELECT  top(1)   " & set_data.id_salmali & " as    salmali,'0' as   code_d,  '" & set_data.date_roze & "' as  date,'' as  sharh,'0' as sanad,'0' as falag,'0' as  nagde, '0' as code_g_daryaftkonande, '0' as code_k_daryaftkonande, '0' as code_m_daryaftkonande, '0' as code_t_daryaftkonande, '0' as code_t2_daryaftkonande, '0' as code_gv_daryaftkonande, " & _
                     "  '0' as   code_zv_daryaftkonande,'0' as  code_g_daramad,'0' as  code_k_daramad,'0' as  code_m_daramad,'0' as  code_t_daramad,'0' as  code_t2_daramad, code_gv_daramad,'0' as  code_zv_daramad,'0' as  mablag_nagd,'0' as  sh_phish,'0' as  shomare_parvand1," & _
                     " shomarePlak,  '' as  date_fish,'0' as  kolbadahi,'0' as  tasgit, '0' as sh_phish1, date_fish1, sh_phish2, date_fish2, sh_phish3, date_fish3, babat, code_a, code_sh, code_b, code_da, code_dy,'0' as  code_m1_daramad,'0' as  code_m2_daramad, '0' as  code_m3_daramad" & _
                    " FROM            pardakht1  where  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                ' Each source cheque is copied with INSERT ... SELECT from its own row, so every
                ' column not overridden below comes from the source row.
                For i = 0 To dta.Rows.Count - 1

                    Dim cmd4 As New SqlCommand
                    cmd4.Connection = setcon()
                    ' Copies the source row picked by Item(0), the first column of the source
                    ' cheque, taken as its id. salmali, code_d 0, the counter r and noe '2' are
                    ' overridden. vaziat, salmali_aval, sabt and the bank codes are copied as they
                    ' are. With no column list, this select must follow the column order of
                    ' pardakht2 exactly.
                    cmd4.CommandText = " insert into  pardakht2  SELECT     " & set_data.id_salmali & " as     salmali,'0' as  code_d,  " & r & " as  r, mablag_chek, sh_chek, date_chek, sh_jari, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, " & _
                                       " code_t2_t_a, code_gv_t_a, code_zv_t_a, shomare_parvand, noe_chek, sabt, flag, code_g_bank, code_k_bank, code_m_bank, code_t_bank, code_t2_bank,'2' as noe, salmali_aval, saheb_chek, vaziat, vaziat_farsi, IdNagde,  " & _
                                       " date_daryaft, code_a, code_sh, code_b, code_da, code_dy, SharhChek, m1, m2, m3, code_bank_shobe, code_m1_h_a, code_m2_h_a, code_m3_h_a, code_m1_daramad, code_m2_daramad, code_m3_daramad, code_m1_t_a,  " & _
                                       "  code_m2_t_a, code_m3_t_a, Darvach, vaziatghabl  FROM            pardakht2   where id ='" & Val(dta.Rows(i).Item(0).ToString) & "'  "
                    ' No per-row Try. One failing cheque jumps to the outer catch and stops the
                    ' rest of this section.
                    cmd4.ExecuteNonQuery()
                    ' r rises after each payment cheque: 1, 2, 3 and so on.
                    r += 1
                    Dim dtx As New DataTable
                    Dim dtx2 As New DataTable
                    Dim maxId As Integer = 1

                    ' The new pardakht2 id is found the same way as for daryaft2: the largest
                    ' current-year id with this sh_chek and scope.
                    dtx2 = objDbfunctions.FunQry("select max(id) from pardakht2 where sh_chek='" & Replace(Trim(dta.Rows(i).Item("sh_chek").ToString), "'", "''") & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                    If dtx2.Rows.Count > 0 Then
                        maxId = Val(dtx2.Rows(0).Item(0).ToString)
                    End If

                    ' Child lines are copied with their codes unchanged. Unlike daryaft_daramad,
                    ' there is no remap through code_hasab, and the m1 to m3 daramad codes are
                    ' included.
                    dtx = objDbfunctions.FunQry(" select * from pardakht_daramad where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                    If dtx.Rows.Count > 0 Then
                        For j = 0 To dtx.Rows.Count - 1

                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = setcon()
                            cmd1.CommandText = "insert into pardakht_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy,code_m1_daramad,code_m2_daramad,code_m3_daramad)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek,@code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@code_m1_daramad,@code_m2_daramad,@code_m3_daramad)"
                            cmd1.Parameters.AddWithValue("@id", maxId)
                            cmd1.Parameters.AddWithValue("@code_g_daramad", Val(dtx.Rows(j).Item("code_g_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_k_daramad", Val(dtx.Rows(j).Item("code_k_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_m_daramad", Val(dtx.Rows(j).Item("code_m_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_t_daramad", Val(dtx.Rows(j).Item("code_t_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_t2_daramad", Val(dtx.Rows(j).Item("code_t2_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            cmd1.Parameters.AddWithValue("@mablag_chek", (Val(dtx.Rows(j).Item("mablag_chek").ToString)))
                            cmd1.Parameters.AddWithValue("@code_gv_daramad", Val(dtx.Rows(j).Item("code_gv_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_zv_daramad", Val(dtx.Rows(j).Item("code_zv_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_a", code_a)
                            cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd1.Parameters.AddWithValue("@code_b", code_b)
                            cmd1.Parameters.AddWithValue("@code_da", code_da)
                            cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd1.Parameters.AddWithValue("@code_m1_daramad", Val(dtx.Rows(j).Item("code_m1_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_m2_daramad", Val(dtx.Rows(j).Item("code_m2_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_m3_daramad", Val(dtx.Rows(j).Item("code_m3_daramad").ToString))

                            Try
                                ' A failing child insert is skipped without notice. No merge of
                                ' values is attempted.
                                cmd1.ExecuteNonQuery()
                            Catch ex As Exception

                            End Try


                        Next
                    End If
                    '-----------------------------------------------------------------------------
                    Dim dtxa As New DataTable

                    ' The payment cheque's date-change history is reattached to the new maxId,
                    ' keeping r_d and r.
                    dtxa = objDbfunctions.FunQry(" select * from pardakht2tarikhtagir where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                    If dtxa.Rows.Count > 0 Then
                        For j = 0 To dtxa.Rows.Count - 1
                            Dim cmd25 As New SqlCommand
                            cmd25.Connection = setcon()
                            cmd25.CommandText = "insert into pardakht2tarikhtagir(id, salmali, code_d, r_d, r, datetagir, datetavafogi, tozihat ,  code_a, code_sh, code_b, code_da, code_dy)values(@id, @salmali, @code_d, @r_d, @r, @datetagir, @datetavafogi, @tozihat ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            cmd25.Parameters.AddWithValue("@id", maxId)
                            cmd25.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                            cmd25.Parameters.AddWithValue("@code_d", 0)
                            cmd25.Parameters.AddWithValue("@r_d", Val(dtxa.Rows(j).Item("r_d").ToString))
                            cmd25.Parameters.AddWithValue("@r", Val(dtxa.Rows(j).Item("r").ToString))
                            cmd25.Parameters.AddWithValue("@datetagir", (Trim(dtxa.Rows(j).Item("datetagir").ToString)))
                            cmd25.Parameters.AddWithValue("@datetavafogi", (Trim(dtxa.Rows(j).Item("datetavafogi").ToString)))
                            cmd25.Parameters.AddWithValue("@tozihat", (Trim(dtxa.Rows(j).Item("tozihat").ToString)))
                            cmd25.Parameters.AddWithValue("@code_a", code_a)
                            cmd25.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd25.Parameters.AddWithValue("@code_b", code_b)
                            cmd25.Parameters.AddWithValue("@code_da", code_da)
                            cmd25.Parameters.AddWithValue("@code_dy", code_dy)
                            ' An unprotected insert inside the section Try. A failure ends the
                            ' payment copy for the remaining cheques.
                            cmd25.ExecuteNonQuery()
                        Next
                    End If

                Next
            End If
        Catch ex As Exception

        End Try
        '--------------------------pardakht bargasti------------------------
        Try

            ' Second payment block, with its own Try: pardakht2 rows in state bargasti, spelled as
            ' in the data, that are not yet carried over.
            dta = objDbfunctions.FunQry("SELECT   *  FROM        pardakht2 as a  where vaziat='bargasti'   and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and sh_chek not in(select sh_chek from pardakht2  where  code_d='0' and sh_chek=a.sh_chek and date_chek=a.date_chek  and sh_jari=a.sh_jari and   salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )   ", DataType.DataTable)


            If dta.Rows.Count > 0 Then
                ' Numbering here starts at 0, so the first bargasti payment cheque gets r 0, the
                ' second 1, and so on. The other sections start at 1.
                r = 0
                ' A second pardakht1 header, built from the same kind of template as above, is
                ' inserted whenever this section has rows. A run with both payment states adds two
                ' headers.
                objDbfunctions.FunQry(" insert into  pardakht1  SELECT  top(1)   " & set_data.id_salmali & " as    salmali,'0' as   code_d,  '" & set_data.date_roze & "' as  date,'' as  sharh,'0' as sanad,'0' as falag,'0' as  nagde, '0' as code_g_daryaftkonande, '0' as code_k_daryaftkonande, '0' as code_m_daryaftkonande, '0' as code_t_daryaftkonande, '0' as code_t2_daryaftkonande, '0' as code_gv_daryaftkonande, " & _
                     "  '0' as   code_zv_daryaftkonande,'0' as  code_g_daramad,'0' as  code_k_daramad,'0' as  code_m_daramad,'0' as  code_t_daramad,'0' as  code_t2_daramad, code_gv_daramad,'0' as  code_zv_daramad,'0' as  mablag_nagd,'0' as  sh_phish,'0' as  shomare_parvand1," & _
                     " shomarePlak,  '' as  date_fish,'0' as  kolbadahi,'0' as  tasgit, '0' as sh_phish1, date_fish1, sh_phish2, date_fish2, sh_phish3, date_fish3, babat, code_a, code_sh, code_b, code_da, code_dy,'0' as  code_m1_daramad,'0' as  code_m2_daramad, '0' as  code_m3_daramad" & _
                    " FROM            pardakht1  where  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                For i = 0 To dta.Rows.Count - 1

                    Dim cmd44 As New SqlCommand
                    cmd44.Connection = setcon()
                    ' Same positional INSERT ... SELECT as the nazdesandog payments, with noe '3'
                    ' and the counter r. The column order of pardakht2 must match here too.
                    cmd44.CommandText = " insert into  pardakht2  SELECT     " & set_data.id_salmali & " as     salmali,'0' as  code_d,  " & r & "  as r, mablag_chek, sh_chek, date_chek, sh_jari, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, " & _
                                       " code_t2_t_a, code_gv_t_a, code_zv_t_a, shomare_parvand, noe_chek, sabt, flag, code_g_bank, code_k_bank, code_m_bank, code_t_bank, code_t2_bank,'3' as   noe, salmali_aval, saheb_chek, vaziat, vaziat_farsi, IdNagde,  " & _
                                       " date_daryaft, code_a, code_sh, code_b, code_da, code_dy, SharhChek, m1, m2, m3, code_bank_shobe, code_m1_h_a, code_m2_h_a, code_m3_h_a, code_m1_daramad, code_m2_daramad, code_m3_daramad, code_m1_t_a,  " & _
                                       "  code_m2_t_a, code_m3_t_a, Darvach, vaziatghabl  FROM            pardakht2   where id ='" & Val(dta.Rows(i).Item(0).ToString) & "'  "
                    ' No per-row Try. An error abandons the remaining bargasti cheques.
                    cmd44.ExecuteNonQuery()
                    r += 1

                    Dim dtx As New DataTable
                    Dim dtx2 As New DataTable
                    Dim maxId As Integer = 1

                    ' maxId is found by sh_chek in the current year, as in every other section.
                    dtx2 = objDbfunctions.FunQry("select max(id) from pardakht2 where sh_chek='" & Replace(Trim(dta.Rows(i).Item("sh_chek").ToString), "'", "''") & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                    If dtx2.Rows.Count > 0 Then
                        maxId = Val(dtx2.Rows(0).Item(0).ToString)
                    End If

                    ' Copies the cheque's pardakht_daramad lines unchanged, including the m1 to m3
                    ' codes, under maxId.
                    dtx = objDbfunctions.FunQry(" select * from pardakht_daramad where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                    If dtx.Rows.Count > 0 Then
                        For j = 0 To dtx.Rows.Count - 1

                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = setcon()
                            cmd1.CommandText = "insert into pardakht_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy,code_m1_daramad,code_m2_daramad,code_m3_daramad)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek,@code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@code_m1_daramad,@code_m2_daramad,@code_m3_daramad)"
                            cmd1.Parameters.AddWithValue("@id", maxId)
                            cmd1.Parameters.AddWithValue("@code_g_daramad", Val(dtx.Rows(j).Item("code_g_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_k_daramad", Val(dtx.Rows(j).Item("code_k_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_m_daramad", Val(dtx.Rows(j).Item("code_m_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_t_daramad", Val(dtx.Rows(j).Item("code_t_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_t2_daramad", Val(dtx.Rows(j).Item("code_t2_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            cmd1.Parameters.AddWithValue("@mablag_chek", (Val(dtx.Rows(j).Item("mablag_chek").ToString)))
                            cmd1.Parameters.AddWithValue("@code_gv_daramad", Val(dtx.Rows(j).Item("code_gv_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_zv_daramad", Val(dtx.Rows(j).Item("code_zv_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_a", code_a)
                            cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd1.Parameters.AddWithValue("@code_b", code_b)
                            cmd1.Parameters.AddWithValue("@code_da", code_da)
                            cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd1.Parameters.AddWithValue("@code_m1_daramad", Val(dtx.Rows(j).Item("code_m1_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_m2_daramad", Val(dtx.Rows(j).Item("code_m2_daramad").ToString))
                            cmd1.Parameters.AddWithValue("@code_m3_daramad", Val(dtx.Rows(j).Item("code_m3_daramad").ToString))

                            Try
                                ' Failed child inserts are ignored.
                                cmd1.ExecuteNonQuery()
                            Catch ex As Exception

                            End Try


                        Next
                    End If
                    '-----------------------------------------------------------------------------
                    Dim dtxa As New DataTable

                    ' Copies the history of the bargasti payment cheque to maxId.
                    dtxa = objDbfunctions.FunQry(" select * from pardakht2tarikhtagir where salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and id='" & Val(dta.Rows(i).Item("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                    If dtxa.Rows.Count > 0 Then
                        For j = 0 To dtxa.Rows.Count - 1
                            Dim cmd25 As New SqlCommand
                            cmd25.Connection = setcon()
                            cmd25.CommandText = "insert into pardakht2tarikhtagir(id, salmali, code_d, r_d, r, datetagir, datetavafogi, tozihat ,  code_a, code_sh, code_b, code_da, code_dy)values(@id, @salmali, @code_d, @r_d, @r, @datetagir, @datetavafogi, @tozihat ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            cmd25.Parameters.AddWithValue("@id", maxId)
                            cmd25.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                            cmd25.Parameters.AddWithValue("@code_d", 0)
                            cmd25.Parameters.AddWithValue("@r_d", Val(dtxa.Rows(j).Item("r_d").ToString))
                            cmd25.Parameters.AddWithValue("@r", Val(dtxa.Rows(j).Item("r").ToString))
                            cmd25.Parameters.AddWithValue("@datetagir", (Trim(dtxa.Rows(j).Item("datetagir").ToString)))
                            cmd25.Parameters.AddWithValue("@datetavafogi", (Trim(dtxa.Rows(j).Item("datetavafogi").ToString)))
                            cmd25.Parameters.AddWithValue("@tozihat", (Trim(dtxa.Rows(j).Item("tozihat").ToString)))
                            cmd25.Parameters.AddWithValue("@code_a", code_a)
                            cmd25.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd25.Parameters.AddWithValue("@code_b", code_b)
                            cmd25.Parameters.AddWithValue("@code_da", code_da)
                            cmd25.Parameters.AddWithValue("@code_dy", code_dy)
                            ' A failure here stops the section at the outer catch. Rows already
                            ' written stay, because no transaction groups these inserts.
                            cmd25.ExecuteNonQuery()
                        Next
                    End If

                Next
            End If
        Catch ex As Exception

        End Try
        '---------------------------------------------------

    End Sub

End Class
