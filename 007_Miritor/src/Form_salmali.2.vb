' Seeds the account and setting tables for one location key (code_a, code_sh, code_b, code_da,
' code_dy), but only when sal_mali has no row for that key yet. sabt_khaliDeh first reads the
' codeing_p flag from show_dehyari, then copies the goroh_hasab_a template rows into goroh_hasab
' whatever the flag says. When the flag is True it also copies the kol, moein, tafsili, tafsili2
' and budget templates. It ends by writing eight fixed pish_farz rows whose surplus rows carry
' codes only on that path. Each copied or fixed row gets the salmali value taken from TextBoxX1,
' so that box and the five key fields must be filled before the call.
Imports System.Data.SqlClient
Imports TextboxX_chekadAll
Imports System.Data.OleDb
Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes nothing when sal_mali already has a row for the key. The method never inserts into
    ''' sal_mali itself, so a second call for the same key repeats every insert unless that row has
    ''' been added elsewhere in the meantime. The work is not wrapped in a transaction: each insert
    ''' runs on its own command, and rows already written stay in place if a later step throws.
    ''' </summary>
    Private Sub sabt_khaliDeh()

        ' The five key parts are placed in the SQL text as quoted literals, and each single quote
        ' inside them is doubled. For example, ab'c becomes 'ab''c'. The result replaces whatever
        ' dtab held before.
        dtab = objDbfunctions.FunQry("SELECT * from sal_mali   where  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        ' Zero rows means the key has never been seeded. Any matching row skips the whole body.
        If dtab.Rows.Count < 1 Then

            ' dtab is reused for this lookup. Its first column, codeing_p, is compared with True
            ' in the branch below, and that comparison reads Rows(0), so show_dehyari is expected
            ' to have a row for this key.
            dtab = objDbfunctions.FunQry("SELECT codeing_p from show_dehyari   where  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)

            Dim dtab2 As New DataTable
            ' The group template is copied for every key that reaches this point, before codeing_p
            ' is looked at.
            dtab2 = objDbfunctions.FunQry("SELECT *  from goroh_hasab_a     ", ClsFunction.DataType.DataTable)
            If dtab2.Rows.Count > 0 Then


                ' Each template row is mapped by position starting at column 1, and column 0 is
                ' never copied. Columns 1 to 4 must therefore stay in the order code_g, name_g,
                ' sharh, noe_h in goroh_hasab_a.
                For q As Integer = 0 To dtab2.Rows.Count - 1

                    ' Each row gets a new command whose connection comes from
                    ' ClsFunction.setcon(). ExecuteNonQuery needs an open connection, so setcon
                    ' has to return one that is already open.
                    Dim cmd0 As New SqlCommand
                    cmd0.Connection = ClsFunction.setcon()
                    cmd0.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    ' Val reads the leading number of the text and returns a Double, or 0 when
                    ' there is none. For example, "15" gives 15, "15x" gives 15 and "" gives 0.
                    ' AddWithValue then sends the value as a float parameter.
                    cmd0.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    ' A code cell goes through ToString before Val. A DBNull cell therefore
                    ' becomes "" and then 0, and is stored as 0 rather than NULL.
                    cmd0.Parameters.AddWithValue("@code_g", Val(dtab2.Rows(q).Item(1).ToString))
                    ' Text columns are trimmed at both ends. A DBNull cell arrives as an empty
                    ' string, not as NULL.
                    cmd0.Parameters.AddWithValue("@name_g", Trim(dtab2.Rows(q).Item(2).ToString))
                    cmd0.Parameters.AddWithValue("@sharh", Trim(dtab2.Rows(q).Item(3).ToString))
                    cmd0.Parameters.AddWithValue("@noe_h", Trim(dtab2.Rows(q).Item(4).ToString))
                    cmd0.Parameters.AddWithValue("@code_h", Trim(dtab2.Rows(q).Item(5).ToString))
                    ' The key parts are bound as they stand, without the quote doubling used in
                    ' the SELECT, because a parameter carries its value apart from the SQL text.
                    cmd0.Parameters.AddWithValue("@code_a", code_a)
                    cmd0.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd0.Parameters.AddWithValue("@code_b", code_b)
                    cmd0.Parameters.AddWithValue("@code_da", code_da)
                    cmd0.Parameters.AddWithValue("@code_dy", code_dy)
                    ' Any exception from this insert is swallowed and the loop moves on.
                    ' goroh_hasab can therefore end up holding only part of the template, with
                    ' nothing reported to the user.
                    Try
                        cmd0.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                Next
            End If


            ' codeing_p decides how much is seeded. True copies the five further templates and
            ' gives the two surplus pish_farz rows the account code 510010. Any other value skips
            ' those templates and writes the surplus rows with an empty code_h and zero codes.
            If dtab.Rows(0).Item(0) = True Then


                ' Only this template query has an ORDER BY, so its rows are inserted in code_g
                ' then code_k order. The other copies insert rows in whatever order the server
                ' returns them.
                dtab2 = objDbfunctions.FunQry("SELECT * from kol_hasab_a    order by code_g,code_k  ", ClsFunction.DataType.DataTable)
                If dtab2.Rows.Count > 0 Then
                    ' Columns 1 to 6 are read by position as code_g, code_k, name_k, mahiat_h,
                    ' code_h and sharh. Reordering kol_hasab_a's columns would shift values into
                    ' the wrong fields without any error.
                    For q As Integer = 0 To dtab2.Rows.Count - 1
                        Dim cmd33 As New SqlCommand
                        cmd33.Connection = ClsFunction.setcon()
                        cmd33.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd33.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd33.Parameters.AddWithValue("@code_g", Val(dtab2.Rows(q).Item(1).ToString))
                        ' Only the two code levels go through Val. code_h is passed as trimmed
                        ' text, so leading zeros such as those in "010" are kept.
                        cmd33.Parameters.AddWithValue("@code_k", Val(dtab2.Rows(q).Item(2).ToString))
                        cmd33.Parameters.AddWithValue("@name_k", Trim(dtab2.Rows(q).Item(3).ToString))
                        cmd33.Parameters.AddWithValue("@mahiat_h", Trim(dtab2.Rows(q).Item(4).ToString))
                        cmd33.Parameters.AddWithValue("@code_h", Trim(dtab2.Rows(q).Item(5).ToString))
                        cmd33.Parameters.AddWithValue("@sharh", Trim(dtab2.Rows(q).Item(6).ToString))
                        cmd33.Parameters.AddWithValue("@code_a", code_a)
                        cmd33.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd33.Parameters.AddWithValue("@code_b", code_b)
                        cmd33.Parameters.AddWithValue("@code_da", code_da)
                        cmd33.Parameters.AddWithValue("@code_dy", code_dy)
                        ' A failed kol_hasab row is dropped silently, just as in the group copy.
                        ' The remaining rows are still attempted.
                        Try
                            cmd33.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try

                    Next
                End If
                ' The moein copy reads columns 1 to 8 by position. It also reads noe_vabaste and
                ' code_boje by name, and if either column is missing from moein_hasab_a, the
                ' DataRow indexer throws outside the Try and ends the method.
                dtab2 = objDbfunctions.FunQry("SELECT * from moein_hasab_a   ", ClsFunction.DataType.DataTable)
                If dtab2.Rows.Count > 0 Then
                    For q As Integer = 0 To dtab2.Rows.Count - 1
                        Dim cmd1 As New SqlCommand
                        cmd1.Connection = ClsFunction.setcon()
                        cmd1.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                        cmd1.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd1.Parameters.AddWithValue("@code_g", Val(dtab2.Rows(q).Item(1).ToString))
                        cmd1.Parameters.AddWithValue("@code_k", Val(dtab2.Rows(q).Item(2).ToString))
                        cmd1.Parameters.AddWithValue("@code_m", Val(dtab2.Rows(q).Item(3).ToString))
                        cmd1.Parameters.AddWithValue("@name_m", Trim(dtab2.Rows(q).Item(4).ToString))
                        cmd1.Parameters.AddWithValue("@maheat_h", Trim(dtab2.Rows(q).Item(5).ToString))
                        ' g_fahal is passed as the raw cell object rather than text. Its column
                        ' type is kept, and a DBNull cell goes to the server as NULL.
                        cmd1.Parameters.AddWithValue("@g_fahal", dtab2.Rows(q).Item(6))
                        cmd1.Parameters.AddWithValue("@code_h", Trim(dtab2.Rows(q).Item(7).ToString))
                        cmd1.Parameters.AddWithValue("@sharh", Trim(dtab2.Rows(q).Item(8).ToString))
                        cmd1.Parameters.AddWithValue("@code_a", code_a)
                        cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd1.Parameters.AddWithValue("@code_b", code_b)
                        cmd1.Parameters.AddWithValue("@code_da", code_da)
                        cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                        ' noe_vabaste is passed as untrimmed text, while code_boje is trimmed. A
                        ' DBNull in either one becomes an empty string.
                        cmd1.Parameters.AddWithValue("@noe_vabaste", dtab2.Rows(q)("noe_vabaste").ToString)
                        cmd1.Parameters.AddWithValue("@code_boje", Trim(dtab2.Rows(q)("code_boje").ToString))
                        Try
                            cmd1.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try

                    Next
                End If
                ' The tafsili copy adds code_t at column 4, which pushes name_t to column 5. In
                ' this template sharh comes before g_fahal, unlike in the moein layout.
                dtab2 = objDbfunctions.FunQry("SELECT * from tafsili_hasab_a  ", ClsFunction.DataType.DataTable)
                If dtab2.Rows.Count > 0 Then
                    For q As Integer = 0 To dtab2.Rows.Count - 1
                        Dim cmd11 As New SqlCommand
                        cmd11.Connection = ClsFunction.setcon()
                        cmd11.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                        cmd11.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd11.Parameters.AddWithValue("@code_g", Val(dtab2.Rows(q).Item(1).ToString))
                        cmd11.Parameters.AddWithValue("@code_k", Val(dtab2.Rows(q).Item(2).ToString))
                        cmd11.Parameters.AddWithValue("@code_m", Val(dtab2.Rows(q).Item(3).ToString))
                        cmd11.Parameters.AddWithValue("@code_t", Val(dtab2.Rows(q).Item(4).ToString))
                        cmd11.Parameters.AddWithValue("@name_t", Trim(dtab2.Rows(q).Item(5).ToString))
                        cmd11.Parameters.AddWithValue("@sharh", Trim(dtab2.Rows(q).Item(6).ToString))
                        ' g_fahal and m_h are both passed as raw objects, so their types and NULLs
                        ' carry through. The other text columns are trimmed.
                        cmd11.Parameters.AddWithValue("@g_fahal", dtab2.Rows(q).Item(7))
                        cmd11.Parameters.AddWithValue("@code_h", Trim(dtab2.Rows(q).Item(8).ToString))
                        cmd11.Parameters.AddWithValue("@m_h", dtab2.Rows(q).Item(9))
                        cmd11.Parameters.AddWithValue("@maheat_h", Trim(dtab2.Rows(q).Item(10).ToString))
                        cmd11.Parameters.AddWithValue("@code_a", code_a)
                        cmd11.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd11.Parameters.AddWithValue("@code_b", code_b)
                        cmd11.Parameters.AddWithValue("@code_da", code_da)
                        cmd11.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd11.Parameters.AddWithValue("@noe_vabaste", dtab2.Rows(q)("noe_vabaste").ToString)
                        cmd11.Parameters.AddWithValue("@code_boje", Trim(dtab2.Rows(q)("code_boje").ToString))
                        Try
                            cmd11.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try

                    Next
                End If
                ' tafsili_hasab2_a has one more code level, code_t2, at column 5. Every later
                ' column therefore sits one place further right than in the tafsili copy: name_t2
                ' is 6, sharh 7, g_fahal 8, code_h 9, m_h 10 and maheat_h 11.
                dtab2 = objDbfunctions.FunQry("SELECT * from tafsili_hasab2_a ", ClsFunction.DataType.DataTable)
                If dtab2.Rows.Count > 0 Then
                    For q As Integer = 0 To dtab2.Rows.Count - 1
                        Dim cmd111 As New SqlCommand
                        cmd111.Connection = ClsFunction.setcon()
                        cmd111.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                        cmd111.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd111.Parameters.AddWithValue("@code_g", Val(dtab2.Rows(q).Item(1).ToString))
                        cmd111.Parameters.AddWithValue("@code_k", Val(dtab2.Rows(q).Item(2).ToString))
                        cmd111.Parameters.AddWithValue("@code_m", Val(dtab2.Rows(q).Item(3).ToString))
                        cmd111.Parameters.AddWithValue("@code_t", Val(dtab2.Rows(q).Item(4).ToString))
                        cmd111.Parameters.AddWithValue("@code_t2", Val(dtab2.Rows(q).Item(5).ToString))
                        cmd111.Parameters.AddWithValue("@name_t2", Trim(dtab2.Rows(q).Item(6).ToString))
                        cmd111.Parameters.AddWithValue("@sharh", Trim(dtab2.Rows(q).Item(7).ToString))
                        ' As in the tafsili copy, g_fahal and m_h keep their cell type, and a
                        ' DBNull cell is sent as NULL.
                        cmd111.Parameters.AddWithValue("@g_fahal", dtab2.Rows(q).Item(8))
                        cmd111.Parameters.AddWithValue("@code_h", Trim(dtab2.Rows(q).Item(9).ToString))
                        cmd111.Parameters.AddWithValue("@m_h", dtab2.Rows(q).Item(10))
                        cmd111.Parameters.AddWithValue("@maheat_h", Trim(dtab2.Rows(q).Item(11).ToString))
                        cmd111.Parameters.AddWithValue("@code_a", code_a)
                        cmd111.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd111.Parameters.AddWithValue("@code_b", code_b)
                        cmd111.Parameters.AddWithValue("@code_da", code_da)
                        cmd111.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd111.Parameters.AddWithValue("@noe_vabaste", dtab2.Rows(q)("noe_vabaste").ToString)
                        cmd111.Parameters.AddWithValue("@code_boje", Trim(dtab2.Rows(q)("code_boje").ToString))
                        Try
                            cmd111.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try

                    Next
                End If
                ' Only the five code levels are read by position (columns 1 to 5). The four amount
                ' columns are read by name, so a template with extra or reordered columns still
                ' maps the amounts correctly.
                dtab2 = objDbfunctions.FunQry("SELECT * from budje_pishnahadi_daramadi_a ", ClsFunction.DataType.DataTable)
                If dtab2.Rows.Count > 0 Then
                    For q As Integer = 0 To dtab2.Rows.Count - 1
                        Dim cmd1111 As New SqlCommand
                        cmd1111.Connection = ClsFunction.setcon()
                        ' Unlike the other copies, this one carries no name or description text.
                        ' It writes the code path, the key and four amounts.
                        cmd1111.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, sahm_jari,sahm_jari_m,sahm_jarie_motamem_p,sahm_jarie_motamem)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @sahm_jari,@sahm_jari_m,@sahm_jarie_motamem_p,@sahm_jarie_motamem)"
                        cmd1111.CommandType = CommandType.Text
                        cmd1111.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd1111.Parameters.AddWithValue("@code_g", Val(dtab2.Rows(q).Item(1).ToString))
                        cmd1111.Parameters.AddWithValue("@code_k", Val(dtab2.Rows(q).Item(2).ToString))
                        cmd1111.Parameters.AddWithValue("@code_m", Val(dtab2.Rows(q).Item(3).ToString))
                        cmd1111.Parameters.AddWithValue("@code_t", Val(dtab2.Rows(q).Item(4).ToString))
                        cmd1111.Parameters.AddWithValue("@code_t2", Val(dtab2.Rows(q).Item(5).ToString))
                        ' The key for the budget rows comes from set_data's fields, not from the
                        ' form's own code_a to code_dy. If the two ever differ, these rows are
                        ' stored under a different key from the accounts copied above.
                        cmd1111.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd1111.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd1111.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd1111.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd1111.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        ' Amounts are trimmed and then passed through Val, which always uses a
                        ' period as the decimal separator. For example, "1200.50" gives 1200.5,
                        ' while an empty or DBNull cell gives 0.
                        cmd1111.Parameters.AddWithValue("@sahm_jari", Val(Trim(dtab2.Rows(q).Item("sahm_jari").ToString)))
                        cmd1111.Parameters.AddWithValue("@sahm_jari_m", Val(Trim(dtab2.Rows(q).Item("sahm_jari_m").ToString)))
                        cmd1111.Parameters.AddWithValue("@sahm_jarie_motamem_p", Val(Trim(dtab2.Rows(q).Item("sahm_jarie_motamem_p").ToString)))
                        cmd1111.Parameters.AddWithValue("@sahm_jarie_motamem", Val(Trim(dtab2.Rows(q).Item("sahm_jarie_motamem").ToString)))

                        ' A budget row that fails to insert is skipped silently, like the other
                        ' template rows.
                        Try
                            cmd1111.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try

                    Next
                End If
                ' Eight fixed pish_farz rows follow, with r running from 1 to 8, and the row with
                ' r = 2 is written first. Each code_h matches code_g, then code_k padded to two
                ' digits, then code_m padded to three. For example, 5, 10 and 10 give "5" + "10" +
                ' "010" = "510010".
                Dim cmd8 As New SqlCommand
                cmd8.Connection = ClsFunction.setcon()
                cmd8.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                ' Here salmali is bound as trimmed text instead of a Val result, so the server
                ' does the conversion. Text like "15x", which Val would reduce to 15 in the copies
                ' above, is sent as it stands.
                cmd8.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd8.Parameters.AddWithValue("@r", 2)
                cmd8.Parameters.AddWithValue("@code_h", "510010")
                ' The name reads "surplus of income over expense, end of period".
                cmd8.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه پایان دوره")
                cmd8.Parameters.AddWithValue("@code_g", 5)
                cmd8.Parameters.AddWithValue("@code_k", 10)
                cmd8.Parameters.AddWithValue("@code_m", 10)
                cmd8.Parameters.AddWithValue("@code_t", 0)
                cmd8.Parameters.AddWithValue("@code_a", code_a)
                cmd8.Parameters.AddWithValue("@code_sh", code_sh)
                cmd8.Parameters.AddWithValue("@code_b", code_b)
                cmd8.Parameters.AddWithValue("@code_da", code_da)
                cmd8.Parameters.AddWithValue("@code_dy", code_dy)
                ' Only the two surplus rows are wrapped in Try. A failure on either one is ignored
                ' and the next insert still runs.
                Try
                    cmd8.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ' The r = 1 row points to the same account, 510010, as the r = 2 row. The two
                ' differ only in r and in the name, which reads "surplus of income over expense,
                ' beginning of period".
                Dim cmd9 As New SqlCommand
                cmd9.Connection = ClsFunction.setcon()
                cmd9.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd9.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd9.Parameters.AddWithValue("@r", 1)
                cmd9.Parameters.AddWithValue("@code_h", "510010")
                cmd9.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه اول دوره")
                cmd9.Parameters.AddWithValue("@code_g", 5)
                cmd9.Parameters.AddWithValue("@code_k", 10)
                cmd9.Parameters.AddWithValue("@code_m", 10)
                cmd9.Parameters.AddWithValue("@code_t", 0)
                cmd9.Parameters.AddWithValue("@code_a", code_a)
                cmd9.Parameters.AddWithValue("@code_sh", code_sh)
                cmd9.Parameters.AddWithValue("@code_b", code_b)
                cmd9.Parameters.AddWithValue("@code_da", code_da)
                cmd9.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    cmd9.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ' Rows with r from 3 to 8 come in pairs. Each 815 row under code_k 15 is followed
                ' by an 816 row under code_k 16 with the same code_m (1, 2, 3). The second row's
                ' name is the first one's name prefixed with "طرف" (counterpart).
                Dim cmd2 As New SqlCommand
                cmd2.Connection = ClsFunction.setcon()
                cmd2.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd2.Parameters.AddWithValue("@r", 3)
                cmd2.Parameters.AddWithValue("@code_h", "815001")
                cmd2.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد صندوق")
                cmd2.Parameters.AddWithValue("@code_g", 8)
                cmd2.Parameters.AddWithValue("@code_k", 15)
                cmd2.Parameters.AddWithValue("@code_m", 1)
                cmd2.Parameters.AddWithValue("@code_t", 0)
                cmd2.Parameters.AddWithValue("@code_a", code_a)
                cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                cmd2.Parameters.AddWithValue("@code_b", code_b)
                cmd2.Parameters.AddWithValue("@code_da", code_da)
                cmd2.Parameters.AddWithValue("@code_dy", code_dy)
                ' This insert and the five after it are not in Try. An exception from any of them
                ' leaves the method, and the pish_farz rows already written for this key stay in
                ' place.
                cmd2.ExecuteNonQuery()
                ' r = 4 is the counterpart of r = 3. Only code_k changes (15 to 16), so code_h
                ' changes from 815001 to 816001.
                Dim cmd3 As New SqlCommand
                cmd3.Connection = ClsFunction.setcon()
                cmd3.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd3.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd3.Parameters.AddWithValue("@r", 4)
                cmd3.Parameters.AddWithValue("@code_h", "816001")
                cmd3.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد صندوق")
                cmd3.Parameters.AddWithValue("@code_g", 8)
                cmd3.Parameters.AddWithValue("@code_k", 16)
                cmd3.Parameters.AddWithValue("@code_m", 1)
                cmd3.Parameters.AddWithValue("@code_t", 0)
                cmd3.Parameters.AddWithValue("@code_a", code_a)
                cmd3.Parameters.AddWithValue("@code_sh", code_sh)
                cmd3.Parameters.AddWithValue("@code_b", code_b)
                cmd3.Parameters.AddWithValue("@code_da", code_da)
                cmd3.Parameters.AddWithValue("@code_dy", code_dy)
                cmd3.ExecuteNonQuery()
                ' r = 5 switches code_m to 2 ("receivables held at banks"), which gives 815002.
                Dim cmd4 As New SqlCommand
                cmd4.Connection = ClsFunction.setcon()
                cmd4.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd4.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd4.Parameters.AddWithValue("@r", 5)
                cmd4.Parameters.AddWithValue("@code_h", "815002")
                cmd4.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد بانکها")
                cmd4.Parameters.AddWithValue("@code_g", 8)
                cmd4.Parameters.AddWithValue("@code_k", 15)
                cmd4.Parameters.AddWithValue("@code_m", 2)
                cmd4.Parameters.AddWithValue("@code_t", 0)
                cmd4.Parameters.AddWithValue("@code_a", code_a)
                cmd4.Parameters.AddWithValue("@code_sh", code_sh)
                cmd4.Parameters.AddWithValue("@code_b", code_b)
                cmd4.Parameters.AddWithValue("@code_da", code_da)
                cmd4.Parameters.AddWithValue("@code_dy", code_dy)
                cmd4.ExecuteNonQuery()
                ' r = 6 is the bank counterpart, with code_k 16 and code_m 2, giving 816002.
                Dim cmd5 As New SqlCommand
                cmd5.Connection = ClsFunction.setcon()
                cmd5.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd5.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd5.Parameters.AddWithValue("@r", 6)
                cmd5.Parameters.AddWithValue("@code_h", "816002")
                cmd5.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد بانکها")
                cmd5.Parameters.AddWithValue("@code_g", 8)
                cmd5.Parameters.AddWithValue("@code_k", 16)
                cmd5.Parameters.AddWithValue("@code_m", 2)
                cmd5.Parameters.AddWithValue("@code_t", 0)
                cmd5.Parameters.AddWithValue("@code_a", code_a)
                cmd5.Parameters.AddWithValue("@code_sh", code_sh)
                cmd5.Parameters.AddWithValue("@code_b", code_b)
                cmd5.Parameters.AddWithValue("@code_da", code_da)
                cmd5.Parameters.AddWithValue("@code_dy", code_dy)
                cmd5.ExecuteNonQuery()
                ' r = 7 uses code_m 3 ("returned receivables"), which gives 815003.
                Dim cmd6 As New SqlCommand
                cmd6.Connection = ClsFunction.setcon()
                cmd6.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd6.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd6.Parameters.AddWithValue("@r", 7)
                cmd6.Parameters.AddWithValue("@code_h", "815003")
                cmd6.Parameters.AddWithValue("@name_h", "اسناد دریافتنی برگشتی")
                cmd6.Parameters.AddWithValue("@code_g", 8)
                cmd6.Parameters.AddWithValue("@code_k", 15)
                cmd6.Parameters.AddWithValue("@code_m", 3)
                cmd6.Parameters.AddWithValue("@code_t", 0)
                cmd6.Parameters.AddWithValue("@code_a", code_a)
                cmd6.Parameters.AddWithValue("@code_sh", code_sh)
                cmd6.Parameters.AddWithValue("@code_b", code_b)
                cmd6.Parameters.AddWithValue("@code_da", code_da)
                cmd6.Parameters.AddWithValue("@code_dy", code_dy)
                cmd6.ExecuteNonQuery()
                ' r = 8 closes the pairs as the counterpart of r = 7, giving 816003.
                Dim cmd7 As New SqlCommand
                cmd7.Connection = ClsFunction.setcon()
                cmd7.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd7.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd7.Parameters.AddWithValue("@r", 8)
                cmd7.Parameters.AddWithValue("@code_h", "816003")
                cmd7.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی برگشتی")
                cmd7.Parameters.AddWithValue("@code_g", 8)
                cmd7.Parameters.AddWithValue("@code_k", 16)
                cmd7.Parameters.AddWithValue("@code_m", 3)
                cmd7.Parameters.AddWithValue("@code_t", 0)
                cmd7.Parameters.AddWithValue("@code_a", code_a)
                cmd7.Parameters.AddWithValue("@code_sh", code_sh)
                cmd7.Parameters.AddWithValue("@code_b", code_b)
                cmd7.Parameters.AddWithValue("@code_da", code_da)
                cmd7.Parameters.AddWithValue("@code_dy", code_dy)
                cmd7.ExecuteNonQuery()
            Else
                ' On this path the kol, moein, tafsili and budget templates were not copied. The
                ' two surplus rows keep their r values and names but carry no account: code_h is
                ' empty and all four code levels are 0.
                Dim cmd8 As New SqlCommand
                cmd8.Connection = ClsFunction.setcon()
                cmd8.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd8.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd8.Parameters.AddWithValue("@r", 2)
                ' An empty string is stored, not NULL, so any lookup that tests this column for
                ' NULL will not find these rows.
                cmd8.Parameters.AddWithValue("@code_h", "")
                cmd8.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه پایان دوره")
                cmd8.Parameters.AddWithValue("@code_g", 0)
                cmd8.Parameters.AddWithValue("@code_k", 0)
                cmd8.Parameters.AddWithValue("@code_m", 0)
                cmd8.Parameters.AddWithValue("@code_t", 0)
                cmd8.Parameters.AddWithValue("@code_a", code_a)
                cmd8.Parameters.AddWithValue("@code_sh", code_sh)
                cmd8.Parameters.AddWithValue("@code_b", code_b)
                cmd8.Parameters.AddWithValue("@code_da", code_da)
                cmd8.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    cmd8.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ' As in the other branch, r = 1 is written after r = 2, and its failure is
                ' swallowed.
                Dim cmd9 As New SqlCommand
                cmd9.Connection = ClsFunction.setcon()
                cmd9.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd9.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd9.Parameters.AddWithValue("@r", 1)
                cmd9.Parameters.AddWithValue("@code_h", "")
                cmd9.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه اول دوره")
                cmd9.Parameters.AddWithValue("@code_g", 0)
                cmd9.Parameters.AddWithValue("@code_k", 0)
                cmd9.Parameters.AddWithValue("@code_m", 0)
                cmd9.Parameters.AddWithValue("@code_t", 0)
                cmd9.Parameters.AddWithValue("@code_a", code_a)
                cmd9.Parameters.AddWithValue("@code_sh", code_sh)
                cmd9.Parameters.AddWithValue("@code_b", code_b)
                cmd9.Parameters.AddWithValue("@code_da", code_da)
                cmd9.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    cmd9.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ' The six 815/816 rows from here on are identical to those in the codeing_p
                ' branch, codes included, even though no kol or moein template rows were copied on
                ' this path.
                Dim cmd2 As New SqlCommand
                cmd2.Connection = ClsFunction.setcon()
                cmd2.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd2.Parameters.AddWithValue("@r", 3)
                cmd2.Parameters.AddWithValue("@code_h", "815001")
                cmd2.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد صندوق")
                cmd2.Parameters.AddWithValue("@code_g", 8)
                cmd2.Parameters.AddWithValue("@code_k", 15)
                cmd2.Parameters.AddWithValue("@code_m", 1)
                cmd2.Parameters.AddWithValue("@code_t", 0)
                cmd2.Parameters.AddWithValue("@code_a", code_a)
                cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                cmd2.Parameters.AddWithValue("@code_b", code_b)
                cmd2.Parameters.AddWithValue("@code_da", code_da)
                cmd2.Parameters.AddWithValue("@code_dy", code_dy)
                ' Unlike the surplus rows, this insert and the ones after it are not in Try. A
                ' failure ends the method, and the rows already written stay in place.
                cmd2.ExecuteNonQuery()
                Dim cmd3 As New SqlCommand
                cmd3.Connection = ClsFunction.setcon()
                cmd3.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd3.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd3.Parameters.AddWithValue("@r", 4)
                cmd3.Parameters.AddWithValue("@code_h", "816001")
                cmd3.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد صندوق")
                cmd3.Parameters.AddWithValue("@code_g", 8)
                cmd3.Parameters.AddWithValue("@code_k", 16)
                cmd3.Parameters.AddWithValue("@code_m", 1)
                cmd3.Parameters.AddWithValue("@code_t", 0)
                cmd3.Parameters.AddWithValue("@code_a", code_a)
                cmd3.Parameters.AddWithValue("@code_sh", code_sh)
                cmd3.Parameters.AddWithValue("@code_b", code_b)
                cmd3.Parameters.AddWithValue("@code_da", code_da)
                cmd3.Parameters.AddWithValue("@code_dy", code_dy)
                cmd3.ExecuteNonQuery()
                ' r = 5 and r = 6 carry the same bank receivable pair (815002 / 816002) as in the
                ' other branch.
                Dim cmd4 As New SqlCommand
                cmd4.Connection = ClsFunction.setcon()
                cmd4.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd4.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd4.Parameters.AddWithValue("@r", 5)
                cmd4.Parameters.AddWithValue("@code_h", "815002")
                cmd4.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد بانکها")
                cmd4.Parameters.AddWithValue("@code_g", 8)
                cmd4.Parameters.AddWithValue("@code_k", 15)
                cmd4.Parameters.AddWithValue("@code_m", 2)
                cmd4.Parameters.AddWithValue("@code_t", 0)
                cmd4.Parameters.AddWithValue("@code_a", code_a)
                cmd4.Parameters.AddWithValue("@code_sh", code_sh)
                cmd4.Parameters.AddWithValue("@code_b", code_b)
                cmd4.Parameters.AddWithValue("@code_da", code_da)
                cmd4.Parameters.AddWithValue("@code_dy", code_dy)
                cmd4.ExecuteNonQuery()
                Dim cmd5 As New SqlCommand
                cmd5.Connection = ClsFunction.setcon()
                cmd5.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd5.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd5.Parameters.AddWithValue("@r", 6)
                cmd5.Parameters.AddWithValue("@code_h", "816002")
                cmd5.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد بانکها")
                cmd5.Parameters.AddWithValue("@code_g", 8)
                cmd5.Parameters.AddWithValue("@code_k", 16)
                cmd5.Parameters.AddWithValue("@code_m", 2)
                cmd5.Parameters.AddWithValue("@code_t", 0)
                cmd5.Parameters.AddWithValue("@code_a", code_a)
                cmd5.Parameters.AddWithValue("@code_sh", code_sh)
                cmd5.Parameters.AddWithValue("@code_b", code_b)
                cmd5.Parameters.AddWithValue("@code_da", code_da)
                cmd5.Parameters.AddWithValue("@code_dy", code_dy)
                cmd5.ExecuteNonQuery()
                ' r = 7 and r = 8 finish with the returned receivable pair (815003 / 816003), so
                ' both branches always leave six coded rows plus the two surplus rows.
                Dim cmd6 As New SqlCommand
                cmd6.Connection = ClsFunction.setcon()
                cmd6.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd6.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd6.Parameters.AddWithValue("@r", 7)
                cmd6.Parameters.AddWithValue("@code_h", "815003")
                cmd6.Parameters.AddWithValue("@name_h", "اسناد دریافتنی برگشتی")
                cmd6.Parameters.AddWithValue("@code_g", 8)
                cmd6.Parameters.AddWithValue("@code_k", 15)
                cmd6.Parameters.AddWithValue("@code_m", 3)
                cmd6.Parameters.AddWithValue("@code_t", 0)
                cmd6.Parameters.AddWithValue("@code_a", code_a)
                cmd6.Parameters.AddWithValue("@code_sh", code_sh)
                cmd6.Parameters.AddWithValue("@code_b", code_b)
                cmd6.Parameters.AddWithValue("@code_da", code_da)
                cmd6.Parameters.AddWithValue("@code_dy", code_dy)
                cmd6.ExecuteNonQuery()
                Dim cmd7 As New SqlCommand
                cmd7.Connection = ClsFunction.setcon()
                cmd7.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd7.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd7.Parameters.AddWithValue("@r", 8)
                cmd7.Parameters.AddWithValue("@code_h", "816003")
                cmd7.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی برگشتی")
                cmd7.Parameters.AddWithValue("@code_g", 8)
                cmd7.Parameters.AddWithValue("@code_k", 16)
                cmd7.Parameters.AddWithValue("@code_m", 3)
                cmd7.Parameters.AddWithValue("@code_t", 0)
                cmd7.Parameters.AddWithValue("@code_a", code_a)
                cmd7.Parameters.AddWithValue("@code_sh", code_sh)
                cmd7.Parameters.AddWithValue("@code_b", code_b)
                cmd7.Parameters.AddWithValue("@code_da", code_da)
                cmd7.Parameters.AddWithValue("@code_dy", code_dy)
                cmd7.ExecuteNonQuery()
            End If
        End If
    End Sub

End Class
