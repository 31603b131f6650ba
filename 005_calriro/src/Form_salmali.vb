' Opens a new fiscal year for one organisation, identified by the five codes code_a, code_sh,
' code_b, code_da and code_dy, which are held both in this form's fields and in set_data.
' sabt_khaliDeh seeds an organisation that has no sal_mali row yet: it copies template rows from
' the *_a tables into that organisation's own tables and writes fixed pish_farz slot rows, all
' tagged with the year code in TextBoxX1. AddLegalSlots writes two more slots in the same way.
' new1 lists the years through db_show, asks max_code for the next code and proposes dates.
' SaveAll repeats the save for every registered village by swapping the shared codes and restoring
' them afterwards.
Option Compare Text

Imports System.Data.SqlClient
Imports Janus.Windows.GridEX

Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does something only for an organisation with no fiscal year yet. It first copies the group
    ''' templates, then uses codeing_p from show_dehyari to pick a branch. When codeing_p is true it
    ''' copies the full chart of accounts and the proposed income budget and writes thirteen
    ''' pish_farz rows (r 1 to 9, 11, 12, 31 and 32). Otherwise it writes eleven pish_farz rows and
    ''' copies nothing more. Every row carries Val(TextBoxX1.Text) or the trimmed text as salmali,
    ''' so TextBoxX1 must already hold the new year code.
    ''' </summary>
    Private Sub sabt_khaliDeh()
        ' Each code is put between quotes with every single quote doubled, so the value stays a
        ' literal. For example, 12'3 is sent as '12''3'. The query counts the organisation's
        ' existing years; any row found means it was already seeded.
        dtab = objDbfunctions.FunQry("SELECT * from sal_mali   where  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        ' Zero rows is the only case that seeds. An organisation that already has a year falls
        ' through to End If, and the method writes nothing, so the templates are copied once per
        ' organisation.
        If dtab.Rows.Count < 1 Then

            ' dtab is reused for this query. Only its first column of its first row, codeing_p, is
            ' read later, and it decides whether the full chart and budget are copied.
            dtab = objDbfunctions.FunQry("SELECT codeing_p from show_dehyari   where  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
            Dim dtab_hesab_a As DataTable
            Dim i As Integer
            dtab_hesab_a = New DataTable
            ' The template tables are read with SELECT *, and the loops below pick columns by
            ' ordinal (Item(1), Item(2) …), skipping Item(0). Reordering a template table's
            ' columns therefore moves data into the wrong target columns without any error.
            dtab_hesab_a = objDbfunctions.FunQry("SELECT *  from goroh_hasab_a     ", ClsFunction.DataType.DataTable)
            If dtab_hesab_a.Rows.Count > 0 Then
                ' One insert per template row. An empty template gives Rows.Count of zero, the
                ' loop is skipped, and the organisation gets no groups.
                For i = 0 To dtab_hesab_a.Rows.Count - 1
                    Dim cmd_1_ As New SqlClient.SqlCommand
                    ' A fresh command is built for each row on whatever connection
                    ' ClsFunction.setcon returns. ExecuteNonQuery needs that connection to be open
                    ' when it runs.
                    cmd_1_.Connection = ClsFunction.setcon()
                    cmd_1_.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                    ' Val turns the text into a number and stops at the first non-numeric
                    ' character: "5" gives 5, "5a" gives 5, and an empty box gives 0. A row saved
                    ' with salmali 0 would belong to no proposed year.
                    cmd_1_.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    ' Codes go through Val so that a stored "07" arrives as 7. Names and
                    ' descriptions go through Trim so padded char columns lose their trailing
                    ' spaces.
                    cmd_1_.Parameters.AddWithValue("@code_g", Val(dtab_hesab_a.Rows(i).Item(1).ToString))
                    cmd_1_.Parameters.AddWithValue("@name_g", Trim(dtab_hesab_a.Rows(i).Item(2).ToString))
                    cmd_1_.Parameters.AddWithValue("@sharh", Trim(dtab_hesab_a.Rows(i).Item(3).ToString))
                    cmd_1_.Parameters.AddWithValue("@noe_h", Trim(dtab_hesab_a.Rows(i).Item(4).ToString))
                    cmd_1_.Parameters.AddWithValue("@code_h", Trim(dtab_hesab_a.Rows(i).Item(5).ToString))
                    cmd_1_.Parameters.AddWithValue("@code_a", code_a)
                    cmd_1_.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_1_.Parameters.AddWithValue("@code_b", code_b)
                    cmd_1_.Parameters.AddWithValue("@code_da", code_da)
                    cmd_1_.Parameters.AddWithValue("@code_dy", code_dy)
                    ' Every copied row is stamped with set_data.date_roze as its registration
                    ' date, so all rows of one seeding share one DateSabt.
                    cmd_1_.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    ' The empty Catch drops a row whose insert fails, for example on a duplicate
                    ' key or a conversion error, and the loop moves on to the next row. The table
                    ' can end up partly copied with no message.
                    Try
                        cmd_1_.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If


            ' codeing_p is compared with True under late binding. A true value takes the full
            ' branch; false takes the Else branch. dtab.Rows(0) needs show_dehyari to return at
            ' least one row for the five codes, or the indexer throws before any pish_farz row is
            ' written.
            If dtab.Rows(0).Item(0) = True Then

                ' Only this template is read in a fixed order, group then ledger (code_g, code_k),
                ' so ledgers are inserted group by group. The other templates come back in
                ' whatever order the server returns.
                dtab_hesab_a = objDbfunctions.FunQry("SELECT * from kol_hasab_a    order by code_g,code_k  ", ClsFunction.DataType.DataTable)
                If dtab_hesab_a.Rows.Count > 0 Then
                    ' kol_hasab rows take ordinals 1 to 6: code_g, code_k, name_k, mahiat_h,
                    ' code_h and sharh, in that order in the template.
                    For i = 0 To dtab_hesab_a.Rows.Count - 1
                        Dim cmd_2_ As New SqlClient.SqlCommand
                        cmd_2_.Connection = ClsFunction.setcon()
                        cmd_2_.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                        cmd_2_.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd_2_.Parameters.AddWithValue("@code_g", Val(dtab_hesab_a.Rows(i).Item(1).ToString))
                        cmd_2_.Parameters.AddWithValue("@code_k", Val(dtab_hesab_a.Rows(i).Item(2).ToString))
                        cmd_2_.Parameters.AddWithValue("@name_k", Trim(dtab_hesab_a.Rows(i).Item(3).ToString))
                        cmd_2_.Parameters.AddWithValue("@mahiat_h", Trim(dtab_hesab_a.Rows(i).Item(4).ToString))
                        cmd_2_.Parameters.AddWithValue("@code_h", Trim(dtab_hesab_a.Rows(i).Item(5).ToString))
                        cmd_2_.Parameters.AddWithValue("@sharh", Trim(dtab_hesab_a.Rows(i).Item(6).ToString))
                        cmd_2_.Parameters.AddWithValue("@code_a", code_a)
                        cmd_2_.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_2_.Parameters.AddWithValue("@code_b", code_b)
                        cmd_2_.Parameters.AddWithValue("@code_da", code_da)
                        cmd_2_.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_2_.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        Try
                            cmd_2_.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    Next
                End If

                ' Subsidiary accounts are copied next. A template row whose code_g and code_k have
                ' no matching kol_hasab row is still inserted here, because nothing in this loop
                ' checks the parent.
                dtab_hesab_a = objDbfunctions.FunQry("SELECT * from moein_hasab_a   ", ClsFunction.DataType.DataTable)
                If dtab_hesab_a.Rows.Count > 0 Then
                    For i = 0 To dtab_hesab_a.Rows.Count - 1
                        Dim cmd_3_ As New SqlClient.SqlCommand
                        cmd_3_.Connection = ClsFunction.setcon()
                        cmd_3_.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                        cmd_3_.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd_3_.Parameters.AddWithValue("@code_g", Val(dtab_hesab_a.Rows(i).Item(1).ToString))
                        cmd_3_.Parameters.AddWithValue("@code_k", Val(dtab_hesab_a.Rows(i).Item(2).ToString))
                        cmd_3_.Parameters.AddWithValue("@code_m", Val(dtab_hesab_a.Rows(i).Item(3).ToString))
                        cmd_3_.Parameters.AddWithValue("@name_m", Trim(dtab_hesab_a.Rows(i).Item(4).ToString))
                        cmd_3_.Parameters.AddWithValue("@maheat_h", Trim(dtab_hesab_a.Rows(i).Item(5).ToString))
                        ' g_fahal is passed as the raw cell object, not as text. Its stored type
                        ' (and DBNull, which AddWithValue sends as NULL) reaches the insert
                        ' unchanged.
                        cmd_3_.Parameters.AddWithValue("@g_fahal", dtab_hesab_a.Rows(i).Item(6))
                        cmd_3_.Parameters.AddWithValue("@code_h", Trim(dtab_hesab_a.Rows(i).Item(7).ToString))
                        cmd_3_.Parameters.AddWithValue("@sharh", Trim(dtab_hesab_a.Rows(i).Item(8).ToString))
                        cmd_3_.Parameters.AddWithValue("@code_a", code_a)
                        cmd_3_.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_3_.Parameters.AddWithValue("@code_b", code_b)
                        cmd_3_.Parameters.AddWithValue("@code_da", code_da)
                        cmd_3_.Parameters.AddWithValue("@code_dy", code_dy)
                        ' noe_vabaste and code_boje are read by column name, so they keep working
                        ' if the template's column order changes, unlike the ordinal reads above.
                        ' A template without these columns makes Item throw ArgumentException,
                        ' which is outside the Try.
                        cmd_3_.Parameters.AddWithValue("@noe_vabaste", dtab_hesab_a.Rows(i).Item("noe_vabaste").ToString)
                        cmd_3_.Parameters.AddWithValue("@code_boje", Trim(dtab_hesab_a.Rows(i).Item("code_boje").ToString))
                        cmd_3_.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                        Try
                            cmd_3_.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    Next
                End If

                ' Detail accounts, level t, are copied with ordinals 1 to 10. g_fahal (7) and m_h
                ' (9) are passed as raw objects; the rest are converted with Val or Trim.
                dtab_hesab_a = objDbfunctions.FunQry("SELECT * from tafsili_hasab_a  ", ClsFunction.DataType.DataTable)
                If dtab_hesab_a.Rows.Count > 0 Then

                    For i = 0 To dtab_hesab_a.Rows.Count - 1
                        Dim cmd_4_ As New SqlClient.SqlCommand
                        cmd_4_.Connection = ClsFunction.setcon()
                        cmd_4_.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                        cmd_4_.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd_4_.Parameters.AddWithValue("@code_g", Val(dtab_hesab_a.Rows(i).Item(1).ToString))
                        cmd_4_.Parameters.AddWithValue("@code_k", Val(dtab_hesab_a.Rows(i).Item(2).ToString))
                        cmd_4_.Parameters.AddWithValue("@code_m", Val(dtab_hesab_a.Rows(i).Item(3).ToString))
                        cmd_4_.Parameters.AddWithValue("@code_t", Val(dtab_hesab_a.Rows(i).Item(4).ToString))
                        cmd_4_.Parameters.AddWithValue("@name_t", Trim(dtab_hesab_a.Rows(i).Item(5).ToString))
                        cmd_4_.Parameters.AddWithValue("@sharh", Trim(dtab_hesab_a.Rows(i).Item(6).ToString))
                        cmd_4_.Parameters.AddWithValue("@g_fahal", dtab_hesab_a.Rows(i).Item(7))
                        cmd_4_.Parameters.AddWithValue("@code_h", Trim(dtab_hesab_a.Rows(i).Item(8).ToString))
                        cmd_4_.Parameters.AddWithValue("@m_h", dtab_hesab_a.Rows(i).Item(9))
                        cmd_4_.Parameters.AddWithValue("@maheat_h", Trim(dtab_hesab_a.Rows(i).Item(10).ToString))
                        cmd_4_.Parameters.AddWithValue("@code_a", code_a)
                        cmd_4_.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_4_.Parameters.AddWithValue("@code_b", code_b)
                        cmd_4_.Parameters.AddWithValue("@code_da", code_da)
                        cmd_4_.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_4_.Parameters.AddWithValue("@noe_vabaste", dtab_hesab_a.Rows(i).Item("noe_vabaste").ToString)
                        cmd_4_.Parameters.AddWithValue("@code_boje", Trim(dtab_hesab_a.Rows(i).Item("code_boje").ToString))
                        cmd_4_.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        Try
                            cmd_4_.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    Next
                End If

                ' Second-level detail accounts add code_t2 at ordinal 5, which shifts every later
                ' ordinal one place compared with tafsili_hasab: g_fahal is 8, code_h is 9, m_h is
                ' 10 and maheat_h is 11.
                dtab_hesab_a = objDbfunctions.FunQry("SELECT * from tafsili_hasab2_a ", ClsFunction.DataType.DataTable)
                If dtab_hesab_a.Rows.Count > 0 Then
                    For i = 0 To dtab_hesab_a.Rows.Count - 1
                        Dim cmd_5_ As New SqlClient.SqlCommand
                        cmd_5_.Connection = ClsFunction.setcon()
                        cmd_5_.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                        cmd_5_.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd_5_.Parameters.AddWithValue("@code_g", Val(dtab_hesab_a.Rows(i).Item(1).ToString))
                        cmd_5_.Parameters.AddWithValue("@code_k", Val(dtab_hesab_a.Rows(i).Item(2).ToString))
                        cmd_5_.Parameters.AddWithValue("@code_m", Val(dtab_hesab_a.Rows(i).Item(3).ToString))
                        cmd_5_.Parameters.AddWithValue("@code_t", Val(dtab_hesab_a.Rows(i).Item(4).ToString))
                        cmd_5_.Parameters.AddWithValue("@code_t2", Val(dtab_hesab_a.Rows(i).Item(5).ToString))
                        cmd_5_.Parameters.AddWithValue("@name_t2", Trim(dtab_hesab_a.Rows(i).Item(6).ToString))
                        cmd_5_.Parameters.AddWithValue("@sharh", Trim(dtab_hesab_a.Rows(i).Item(7).ToString))
                        cmd_5_.Parameters.AddWithValue("@g_fahal", dtab_hesab_a.Rows(i).Item(8))
                        cmd_5_.Parameters.AddWithValue("@code_h", Trim(dtab_hesab_a.Rows(i).Item(9).ToString))
                        cmd_5_.Parameters.AddWithValue("@m_h", dtab_hesab_a.Rows(i).Item(10))
                        cmd_5_.Parameters.AddWithValue("@maheat_h", Trim(dtab_hesab_a.Rows(i).Item(11).ToString))
                        cmd_5_.Parameters.AddWithValue("@code_a", code_a)
                        cmd_5_.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_5_.Parameters.AddWithValue("@code_b", code_b)
                        cmd_5_.Parameters.AddWithValue("@code_da", code_da)
                        cmd_5_.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_5_.Parameters.AddWithValue("@noe_vabaste", dtab_hesab_a.Rows(i).Item("noe_vabaste").ToString)
                        cmd_5_.Parameters.AddWithValue("@code_boje", Trim(dtab_hesab_a.Rows(i).Item("code_boje").ToString))
                        cmd_5_.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        Try
                            cmd_5_.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    Next
                End If

                ' Rows of the proposed income budget are copied with the four share amounts of
                ' each template row.
                dtab_hesab_a = objDbfunctions.FunQry("SELECT * from budje_pishnahadi_daramadi_a ", ClsFunction.DataType.DataTable)
                If dtab_hesab_a.Rows.Count > 0 Then
                    For i = 0 To dtab_hesab_a.Rows.Count - 1
                        Dim cmd_ As New SqlClient.SqlCommand
                        cmd_.Connection = ClsFunction.setcon()
                        cmd_.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, sahm_jari,sahm_jari_m,sahm_jarie_motamem_p,sahm_jarie_motamem,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @sahm_jari,@sahm_jari_m,@sahm_jarie_motamem_p,@sahm_jarie_motamem,@DateSabt)"
                        cmd_.CommandType = CommandType.Text
                        cmd_.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmd_.Parameters.AddWithValue("@code_g", Val(dtab_hesab_a.Rows(i).Item(1).ToString))
                        cmd_.Parameters.AddWithValue("@code_k", Val(dtab_hesab_a.Rows(i).Item(2).ToString))
                        cmd_.Parameters.AddWithValue("@code_m", Val(dtab_hesab_a.Rows(i).Item(3).ToString))
                        cmd_.Parameters.AddWithValue("@code_t", Val(dtab_hesab_a.Rows(i).Item(4).ToString))
                        cmd_.Parameters.AddWithValue("@code_t2", Val(dtab_hesab_a.Rows(i).Item(5).ToString))

                        ' Unlike every other insert here, the budget rows take the organisation
                        ' codes from set_data, not from this form's fields. SaveAll assigns both
                        ' from the same village row, so the two agree there; a caller that changes
                        ' only one set would file the budget under the other organisation.
                        cmd_.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd_.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd_.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd_.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd_.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                        ' Each share goes through Trim and then Val, so a blank or NULL cell is
                        ' stored as 0 and "12.5" as 12.5. Text such as "1,000" stops at the comma
                        ' and gives 1.
                        cmd_.Parameters.AddWithValue("@sahm_jari", Val(Trim(dtab_hesab_a.Rows(i).Item("sahm_jari").ToString)))
                        cmd_.Parameters.AddWithValue("@sahm_jari_m", Val(Trim(dtab_hesab_a.Rows(i).Item("sahm_jari_m").ToString)))
                        cmd_.Parameters.AddWithValue("@sahm_jarie_motamem_p", Val(Trim(dtab_hesab_a.Rows(i).Item("sahm_jarie_motamem_p").ToString)))
                        cmd_.Parameters.AddWithValue("@sahm_jarie_motamem", Val(Trim(dtab_hesab_a.Rows(i).Item("sahm_jarie_motamem").ToString)))
                        cmd_.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        Try
                            cmd_.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    Next
                End If
                ' This call needs NoeMali to be 3, and needs the four characters of trimmed
                ' TextBoxX3 that start at its second character to equal one of the two listed
                ' values. For "A1234" that gives "1234". NoeMali and the length are checked first,
                ' so the Substring calls run only when NoeMali is 3 and the trimmed text has at
                ' least five characters. Shorter text skips the call.
                If set_narmafzar.NoeMali = 3 AndAlso TextBoxX3.Text.Trim().Length >= 5 AndAlso (TextBoxX3.Text.Trim().Substring(1, 4) = "1399" Or TextBoxX3.Text.Trim().Substring(1, 4) = "1400") Then
                    ' The four characters pass through Val and then CInt, so "1399" arrives as the
                    ' integer 1399. The year code from TextBoxX1 is converted the same way, so
                    ' "12" gives 12 and an empty box gives 0.
                    set_data.Updatedarsad99daramadNew(CInt(Val(TextBoxX1.Text)), CInt(Val(TextBoxX3.Text.Trim().Substring(1, 4))))
                End If
                ' The fixed slots follow. Each is one pish_farz row whose r number is the slot.
                ' code_h is code_g as one digit, code_k as two digits and code_m as three: 815001
                ' splits into g 8, k 15, m 1.
                Dim cmd1 As New SqlClient.SqlCommand
                cmd1.Connection = ClsFunction.setcon()
                cmd1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                ' Here salmali is the trimmed text, not Val of it, so the column's own type
                ' decides the conversion. For "7" both forms name the same year.
                cmd1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                ' Slot r 31 has an empty code_h and all four level codes at 0, so it points at no
                ' account until it is set elsewhere.
                cmd1.Parameters.AddWithValue("@r", 31)
                cmd1.Parameters.AddWithValue("@code_h", "")
                cmd1.Parameters.AddWithValue("@name_h", "ارزش افزوده")
                cmd1.Parameters.AddWithValue("@code_g", 0)
                cmd1.Parameters.AddWithValue("@code_k", 0)
                cmd1.Parameters.AddWithValue("@code_m", 0)
                cmd1.Parameters.AddWithValue("@code_t", 0)
                cmd1.Parameters.AddWithValue("@code_a", code_a)
                cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                cmd1.Parameters.AddWithValue("@code_b", code_b)
                cmd1.Parameters.AddWithValue("@code_da", code_da)
                cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                End Try

                ' Slot r 32 carries code_h "510010" while its level codes stay 0. This differs
                ' from r 1 and r 2 below, which spell the same code_h out as g 5, k 10, m 10.
                Dim cmd_12_ As New SqlClient.SqlCommand
                cmd_12_.Connection = ClsFunction.setcon()
                cmd_12_.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_12_.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_12_.Parameters.AddWithValue("@r", 32)
                cmd_12_.Parameters.AddWithValue("@code_h", "510010")
                cmd_12_.Parameters.AddWithValue("@name_h", "تخفیف")
                cmd_12_.Parameters.AddWithValue("@code_g", 0)
                cmd_12_.Parameters.AddWithValue("@code_k", 0)
                cmd_12_.Parameters.AddWithValue("@code_m", 0)
                cmd_12_.Parameters.AddWithValue("@code_t", 0)
                cmd_12_.Parameters.AddWithValue("@code_a", code_a)
                cmd_12_.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_12_.Parameters.AddWithValue("@code_b", code_b)
                cmd_12_.Parameters.AddWithValue("@code_da", code_da)
                cmd_12_.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    cmd_12_.ExecuteNonQuery()
                Catch ex As Exception
                End Try


                ' Slot r 2: "510010" splits into g 5, k 10 and m "010", which is 10, matching the
                ' numbers passed below.
                Dim cmd_1 As New SqlClient.SqlCommand
                cmd_1.Connection = ClsFunction.setcon()
                cmd_1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_1.Parameters.AddWithValue("@r", 2)
                cmd_1.Parameters.AddWithValue("@code_h", "510010")
                cmd_1.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه پایان دوره")
                cmd_1.Parameters.AddWithValue("@code_g", 5)
                cmd_1.Parameters.AddWithValue("@code_k", 10)
                cmd_1.Parameters.AddWithValue("@code_m", 10)
                cmd_1.Parameters.AddWithValue("@code_t", 0)
                cmd_1.Parameters.AddWithValue("@code_a", code_a)
                cmd_1.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_1.Parameters.AddWithValue("@code_b", code_b)
                cmd_1.Parameters.AddWithValue("@code_da", code_da)
                cmd_1.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    cmd_1.ExecuteNonQuery()
                Catch ex As Exception
                End Try


                ' Slot r 1 has the same account as r 2. These first four slots (r 31, 32, 2 and 1)
                ' are each wrapped in an empty Try, so one of them failing, for example because
                ' the slot already exists, does not stop the rest.
                Dim cmd_2 As New SqlClient.SqlCommand
                cmd_2.Connection = ClsFunction.setcon()
                cmd_2.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_2.Parameters.AddWithValue("@r", 1)
                cmd_2.Parameters.AddWithValue("@code_h", "510010")
                cmd_2.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه اول دوره")
                cmd_2.Parameters.AddWithValue("@code_g", 5)
                cmd_2.Parameters.AddWithValue("@code_k", 10)
                cmd_2.Parameters.AddWithValue("@code_m", 10)
                cmd_2.Parameters.AddWithValue("@code_t", 0)
                cmd_2.Parameters.AddWithValue("@code_a", code_a)
                cmd_2.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_2.Parameters.AddWithValue("@code_b", code_b)
                cmd_2.Parameters.AddWithValue("@code_da", code_da)
                cmd_2.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    cmd_2.ExecuteNonQuery()
                Catch ex As Exception
                End Try

                ' From r 3 onward no insert has a Try. The first one that throws ends the method,
                ' and the exception goes to the caller, leaving the later slots unwritten.
                Dim cmd_3 As New SqlClient.SqlCommand
                cmd_3.Connection = ClsFunction.setcon()
                ' r 3 to r 8 come in pairs. Each odd r uses ledger k 15 and the following even r
                ' uses k 16 with the same m: 815001/816001 (m 1), 815002/816002 (m 2) and
                ' 815003/816003 (m 3).
                cmd_3.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_3.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_3.Parameters.AddWithValue("@r", 3)
                cmd_3.Parameters.AddWithValue("@code_h", "815001")
                cmd_3.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد صندوق")
                cmd_3.Parameters.AddWithValue("@code_g", 8)
                cmd_3.Parameters.AddWithValue("@code_k", 15)
                cmd_3.Parameters.AddWithValue("@code_m", 1)
                cmd_3.Parameters.AddWithValue("@code_t", 0)
                cmd_3.Parameters.AddWithValue("@code_a", code_a)
                cmd_3.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_3.Parameters.AddWithValue("@code_b", code_b)
                cmd_3.Parameters.AddWithValue("@code_da", code_da)
                cmd_3.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_3.ExecuteNonQuery()

                Dim cmd_4 As New SqlClient.SqlCommand
                cmd_4.Connection = ClsFunction.setcon()
                cmd_4.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_4.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_4.Parameters.AddWithValue("@r", 4)
                cmd_4.Parameters.AddWithValue("@code_h", "816001")
                cmd_4.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد صندوق")
                cmd_4.Parameters.AddWithValue("@code_g", 8)
                cmd_4.Parameters.AddWithValue("@code_k", 16)
                cmd_4.Parameters.AddWithValue("@code_m", 1)
                cmd_4.Parameters.AddWithValue("@code_t", 0)
                cmd_4.Parameters.AddWithValue("@code_a", code_a)
                cmd_4.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_4.Parameters.AddWithValue("@code_b", code_b)
                cmd_4.Parameters.AddWithValue("@code_da", code_da)
                cmd_4.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_4.ExecuteNonQuery()

                Dim cmd_5 As New SqlClient.SqlCommand
                cmd_5.Connection = ClsFunction.setcon()
                cmd_5.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_5.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_5.Parameters.AddWithValue("@r", 5)
                cmd_5.Parameters.AddWithValue("@code_h", "815002")
                cmd_5.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد بانکها")
                cmd_5.Parameters.AddWithValue("@code_g", 8)
                cmd_5.Parameters.AddWithValue("@code_k", 15)
                cmd_5.Parameters.AddWithValue("@code_m", 2)
                cmd_5.Parameters.AddWithValue("@code_t", 0)
                cmd_5.Parameters.AddWithValue("@code_a", code_a)
                cmd_5.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_5.Parameters.AddWithValue("@code_b", code_b)
                cmd_5.Parameters.AddWithValue("@code_da", code_da)
                cmd_5.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_5.ExecuteNonQuery()

                Dim cmd_6 As New SqlClient.SqlCommand
                cmd_6.Connection = ClsFunction.setcon()
                cmd_6.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_6.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_6.Parameters.AddWithValue("@r", 6)
                cmd_6.Parameters.AddWithValue("@code_h", "816002")
                cmd_6.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد بانکها")
                cmd_6.Parameters.AddWithValue("@code_g", 8)
                cmd_6.Parameters.AddWithValue("@code_k", 16)
                cmd_6.Parameters.AddWithValue("@code_m", 2)
                cmd_6.Parameters.AddWithValue("@code_t", 0)
                cmd_6.Parameters.AddWithValue("@code_a", code_a)
                cmd_6.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_6.Parameters.AddWithValue("@code_b", code_b)
                cmd_6.Parameters.AddWithValue("@code_da", code_da)
                cmd_6.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_6.ExecuteNonQuery()

                Dim cmd_7 As New SqlClient.SqlCommand
                cmd_7.Connection = ClsFunction.setcon()
                cmd_7.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_7.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_7.Parameters.AddWithValue("@r", 7)
                cmd_7.Parameters.AddWithValue("@code_h", "815003")
                cmd_7.Parameters.AddWithValue("@name_h", "اسناد دریافتنی برگشتی")
                cmd_7.Parameters.AddWithValue("@code_g", 8)
                cmd_7.Parameters.AddWithValue("@code_k", 15)
                cmd_7.Parameters.AddWithValue("@code_m", 3)
                cmd_7.Parameters.AddWithValue("@code_t", 0)
                cmd_7.Parameters.AddWithValue("@code_a", code_a)
                cmd_7.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_7.Parameters.AddWithValue("@code_b", code_b)
                cmd_7.Parameters.AddWithValue("@code_da", code_da)
                cmd_7.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_7.ExecuteNonQuery()

                Dim cmd_8 As New SqlClient.SqlCommand
                cmd_8.Connection = ClsFunction.setcon()
                cmd_8.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_8.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_8.Parameters.AddWithValue("@r", 8)
                cmd_8.Parameters.AddWithValue("@code_h", "816003")
                cmd_8.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی برگشتی")
                cmd_8.Parameters.AddWithValue("@code_g", 8)
                cmd_8.Parameters.AddWithValue("@code_k", 16)
                cmd_8.Parameters.AddWithValue("@code_m", 3)
                cmd_8.Parameters.AddWithValue("@code_t", 0)
                cmd_8.Parameters.AddWithValue("@code_a", code_a)
                cmd_8.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_8.Parameters.AddWithValue("@code_b", code_b)
                cmd_8.Parameters.AddWithValue("@code_da", code_da)
                cmd_8.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_8.ExecuteNonQuery()

                ' Slot r 9 names a ledger, not a subsidiary. code_h "111" is g 1 and k 11, with
                ' code_m left at 0 and no three-digit part.
                Dim cmd_9 As New SqlClient.SqlCommand
                cmd_9.Connection = ClsFunction.setcon()
                cmd_9.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_9.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_9.Parameters.AddWithValue("@r", 9)
                cmd_9.Parameters.AddWithValue("@code_h", "111")
                cmd_9.Parameters.AddWithValue("@name_h", "تنخواه گردانها")
                cmd_9.Parameters.AddWithValue("@code_g", 1)
                cmd_9.Parameters.AddWithValue("@code_k", 11)
                cmd_9.Parameters.AddWithValue("@code_m", 0)
                cmd_9.Parameters.AddWithValue("@code_t", 0)
                cmd_9.Parameters.AddWithValue("@code_a", code_a)
                cmd_9.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_9.Parameters.AddWithValue("@code_b", code_b)
                cmd_9.Parameters.AddWithValue("@code_da", code_da)
                cmd_9.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_9.ExecuteNonQuery()

                ' The variable names do not follow the slot numbers: cmd_11 writes r 11 and cmd_10
                ' writes r 12. r 10 is written by neither branch.
                Dim cmd_11 As New SqlClient.SqlCommand
                cmd_11.Connection = ClsFunction.setcon()
                cmd_11.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_11.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_11.Parameters.AddWithValue("@r", 11)
                cmd_11.Parameters.AddWithValue("@code_h", "114")
                cmd_11.Parameters.AddWithValue("@name_h", "علی الحساب")
                cmd_11.Parameters.AddWithValue("@code_g", 1)
                cmd_11.Parameters.AddWithValue("@code_k", 14)
                cmd_11.Parameters.AddWithValue("@code_m", 0)
                cmd_11.Parameters.AddWithValue("@code_t", 0)
                cmd_11.Parameters.AddWithValue("@code_a", code_a)
                cmd_11.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_11.Parameters.AddWithValue("@code_b", code_b)
                cmd_11.Parameters.AddWithValue("@code_da", code_da)
                cmd_11.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_11.ExecuteNonQuery()

                ' Slot r 12 is ledger 115: g 1, k 15, m 0.
                Dim cmd_10 As New SqlClient.SqlCommand
                cmd_10.Connection = ClsFunction.setcon()
                cmd_10.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_10.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_10.Parameters.AddWithValue("@r", 12)
                cmd_10.Parameters.AddWithValue("@code_h", "115")
                cmd_10.Parameters.AddWithValue("@name_h", "پیش پرداخت")
                cmd_10.Parameters.AddWithValue("@code_g", 1)
                cmd_10.Parameters.AddWithValue("@code_k", 15)
                cmd_10.Parameters.AddWithValue("@code_m", 0)
                cmd_10.Parameters.AddWithValue("@code_t", 0)
                cmd_10.Parameters.AddWithValue("@code_a", code_a)
                cmd_10.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_10.Parameters.AddWithValue("@code_b", code_b)
                cmd_10.Parameters.AddWithValue("@code_da", code_da)
                cmd_10.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_10.ExecuteNonQuery()
            Else
                'start first
                Dim cmd_FIRST_12_ As New SqlClient.SqlCommand
                ' The Else branch, for codeing_p false, has only the group templates copied above
                ' and writes r 2 and r 1 with an empty code_h and zero level codes instead of
                ' 510010. It writes no r 31 or r 32 and makes no call for the budget percentages.
                cmd_FIRST_12_.Connection = ClsFunction.setcon()
                cmd_FIRST_12_.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_12_.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_12_.Parameters.AddWithValue("@r", 2)
                cmd_FIRST_12_.Parameters.AddWithValue("@code_h", "")
                cmd_FIRST_12_.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه پایان دوره")
                cmd_FIRST_12_.Parameters.AddWithValue("@code_g", 0)
                cmd_FIRST_12_.Parameters.AddWithValue("@code_k", 0)
                cmd_FIRST_12_.Parameters.AddWithValue("@code_m", 0)
                cmd_FIRST_12_.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_12_.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_12_.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_12_.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_12_.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_12_.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    ' As in the other branch, only the first slots swallow errors. The receivable
                    ' pairs and r 9, 11 and 12 below let an exception reach the caller.
                    cmd_FIRST_12_.ExecuteNonQuery()
                Catch ex As Exception
                End Try


                Dim cmd_FIRST_1 As New SqlClient.SqlCommand
                cmd_FIRST_1.Connection = ClsFunction.setcon()
                cmd_FIRST_1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_1.Parameters.AddWithValue("@r", 1)
                cmd_FIRST_1.Parameters.AddWithValue("@code_h", "")
                cmd_FIRST_1.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه اول دوره")
                cmd_FIRST_1.Parameters.AddWithValue("@code_g", 0)
                cmd_FIRST_1.Parameters.AddWithValue("@code_k", 0)
                cmd_FIRST_1.Parameters.AddWithValue("@code_m", 0)
                cmd_FIRST_1.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_1.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_1.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_1.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_1.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_1.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    cmd_FIRST_1.ExecuteNonQuery()
                Catch ex As Exception
                End Try

                ' r 3 to r 12 repeat the other branch's slots with identical accounts, so both
                ' kinds of organisation share the same slot numbers for these rows.
                Dim cmd_FIRST_3_ As New SqlClient.SqlCommand
                cmd_FIRST_3_.Connection = ClsFunction.setcon()
                cmd_FIRST_3_.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_3_.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_3_.Parameters.AddWithValue("@r", 3)
                cmd_FIRST_3_.Parameters.AddWithValue("@code_h", "815001")
                cmd_FIRST_3_.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد صندوق")
                cmd_FIRST_3_.Parameters.AddWithValue("@code_g", 8)
                cmd_FIRST_3_.Parameters.AddWithValue("@code_k", 15)
                cmd_FIRST_3_.Parameters.AddWithValue("@code_m", 1)
                cmd_FIRST_3_.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_3_.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_3_.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_3_.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_3_.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_3_.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_FIRST_3_.ExecuteNonQuery()

                Dim cmd_FIRST_4_ As New SqlClient.SqlCommand
                cmd_FIRST_4_.Connection = ClsFunction.setcon()
                cmd_FIRST_4_.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_4_.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_4_.Parameters.AddWithValue("@r", 4)
                cmd_FIRST_4_.Parameters.AddWithValue("@code_h", "816001")
                cmd_FIRST_4_.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد صندوق")
                cmd_FIRST_4_.Parameters.AddWithValue("@code_g", 8)
                cmd_FIRST_4_.Parameters.AddWithValue("@code_k", 16)
                cmd_FIRST_4_.Parameters.AddWithValue("@code_m", 1)
                cmd_FIRST_4_.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_4_.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_4_.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_4_.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_4_.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_4_.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_FIRST_4_.ExecuteNonQuery()

                Dim cmd_FIRST_5 As New SqlClient.SqlCommand
                cmd_FIRST_5.Connection = ClsFunction.setcon()
                cmd_FIRST_5.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_5.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_5.Parameters.AddWithValue("@r", 5)
                cmd_FIRST_5.Parameters.AddWithValue("@code_h", "815002")
                cmd_FIRST_5.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد بانکها")
                cmd_FIRST_5.Parameters.AddWithValue("@code_g", 8)
                cmd_FIRST_5.Parameters.AddWithValue("@code_k", 15)
                cmd_FIRST_5.Parameters.AddWithValue("@code_m", 2)
                cmd_FIRST_5.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_5.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_5.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_5.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_5.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_5.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_FIRST_5.ExecuteNonQuery()

                Dim cmd_FIRST_6 As New SqlClient.SqlCommand
                cmd_FIRST_6.Connection = ClsFunction.setcon()
                cmd_FIRST_6.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_6.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_6.Parameters.AddWithValue("@r", 6)
                cmd_FIRST_6.Parameters.AddWithValue("@code_h", "816002")
                cmd_FIRST_6.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد بانکها")
                cmd_FIRST_6.Parameters.AddWithValue("@code_g", 8)
                cmd_FIRST_6.Parameters.AddWithValue("@code_k", 16)
                cmd_FIRST_6.Parameters.AddWithValue("@code_m", 2)
                cmd_FIRST_6.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_6.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_6.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_6.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_6.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_6.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_FIRST_6.ExecuteNonQuery()

                Dim cmd_FIRST_7 As New SqlClient.SqlCommand
                cmd_FIRST_7.Connection = ClsFunction.setcon()
                cmd_FIRST_7.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_7.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_7.Parameters.AddWithValue("@r", 7)
                cmd_FIRST_7.Parameters.AddWithValue("@code_h", "815003")
                cmd_FIRST_7.Parameters.AddWithValue("@name_h", "اسناد دریافتنی برگشتی")
                cmd_FIRST_7.Parameters.AddWithValue("@code_g", 8)
                cmd_FIRST_7.Parameters.AddWithValue("@code_k", 15)
                cmd_FIRST_7.Parameters.AddWithValue("@code_m", 3)
                cmd_FIRST_7.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_7.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_7.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_7.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_7.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_7.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_FIRST_7.ExecuteNonQuery()

                Dim cmd_FIRST_8 As New SqlClient.SqlCommand
                cmd_FIRST_8.Connection = ClsFunction.setcon()
                cmd_FIRST_8.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_8.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_8.Parameters.AddWithValue("@r", 8)
                cmd_FIRST_8.Parameters.AddWithValue("@code_h", "816003")
                cmd_FIRST_8.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی برگشتی")
                cmd_FIRST_8.Parameters.AddWithValue("@code_g", 8)
                cmd_FIRST_8.Parameters.AddWithValue("@code_k", 16)
                cmd_FIRST_8.Parameters.AddWithValue("@code_m", 3)
                cmd_FIRST_8.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_8.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_8.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_8.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_8.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_8.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_FIRST_8.ExecuteNonQuery()

                Dim cmd_FIRST_9 As New SqlClient.SqlCommand
                cmd_FIRST_9.Connection = ClsFunction.setcon()
                cmd_FIRST_9.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_9.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_9.Parameters.AddWithValue("@r", 9)
                cmd_FIRST_9.Parameters.AddWithValue("@code_h", "111")
                cmd_FIRST_9.Parameters.AddWithValue("@name_h", "تنخواه گردانها")
                cmd_FIRST_9.Parameters.AddWithValue("@code_g", 1)
                cmd_FIRST_9.Parameters.AddWithValue("@code_k", 11)
                cmd_FIRST_9.Parameters.AddWithValue("@code_m", 0)
                cmd_FIRST_9.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_9.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_9.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_9.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_9.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_9.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_FIRST_9.ExecuteNonQuery()

                Dim cmd_FIRST_11 As New SqlClient.SqlCommand
                cmd_FIRST_11.Connection = ClsFunction.setcon()
                cmd_FIRST_11.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_11.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_11.Parameters.AddWithValue("@r", 11)
                cmd_FIRST_11.Parameters.AddWithValue("@code_h", "114")
                cmd_FIRST_11.Parameters.AddWithValue("@name_h", "علی الحساب")
                cmd_FIRST_11.Parameters.AddWithValue("@code_g", 1)
                cmd_FIRST_11.Parameters.AddWithValue("@code_k", 14)
                cmd_FIRST_11.Parameters.AddWithValue("@code_m", 0)
                cmd_FIRST_11.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_11.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_11.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_11.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_11.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_11.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_FIRST_11.ExecuteNonQuery()

                Dim cmd_FIRST_10 As New SqlClient.SqlCommand
                cmd_FIRST_10.Connection = ClsFunction.setcon()
                cmd_FIRST_10.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd_FIRST_10.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cmd_FIRST_10.Parameters.AddWithValue("@r", 12)
                cmd_FIRST_10.Parameters.AddWithValue("@code_h", "115")
                cmd_FIRST_10.Parameters.AddWithValue("@name_h", "پیش پرداخت")
                cmd_FIRST_10.Parameters.AddWithValue("@code_g", 1)
                cmd_FIRST_10.Parameters.AddWithValue("@code_k", 15)
                cmd_FIRST_10.Parameters.AddWithValue("@code_m", 0)
                cmd_FIRST_10.Parameters.AddWithValue("@code_t", 0)
                cmd_FIRST_10.Parameters.AddWithValue("@code_a", code_a)
                cmd_FIRST_10.Parameters.AddWithValue("@code_sh", code_sh)
                cmd_FIRST_10.Parameters.AddWithValue("@code_b", code_b)
                cmd_FIRST_10.Parameters.AddWithValue("@code_da", code_da)
                cmd_FIRST_10.Parameters.AddWithValue("@code_dy", code_dy)
                cmd_FIRST_10.ExecuteNonQuery()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The year's legal-action pair of slots (r 13 and 14), beside the returned-cheques pair (r 7 and
    ''' 8): the returned-cheques voucher (sabt_Form_Kh_Odat) and cashing (sabt_Form_Kh_Nagd) read them
    ''' by name. Every year the window makes gets them, in the group of the year's cheque slots (8 for
    ''' a village, 9 otherwise).
    ''' </summary>
    Private Sub AddLegalSlots(ByVal salmali As Object)
        ' g is both the leading digit of code_h and code_g. With NoeMali 3 the two rows get code_h
        ' 815004 and 816004, code_g 8, code_k 15 and 16, and code_m 4. Any other NoeMali gives
        ' 915004 and 916004 with code_g 9.
        Dim g As Integer = If(set_narmafzar.NoeMali = 3, 8, 9)
        ' Each array holds r, code_h, name_h and code_k as strings. g & "15004" concatenates the
        ' integer's text with the rest, so 8 becomes "815004", and CInt turns r and code_k back
        ' into numbers below.
        For Each h As String() In {New String() {"13", g & "15004", "اسناد حقوقی", "15"}, New String() {"14", g & "16004", "طرف اسناد حقوقی", "16"}}
            ' The constructor sets the command text and the connection returned by
            ' ClsFunction.setcon together. That connection must be open for ExecuteNonQuery.
            Dim cmd_h As New SqlClient.SqlCommand("insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)", ClsFunction.setcon())
            ' salmali is passed through as the caller's object, so whether the year code arrives
            ' as text or a number depends on the caller.
            cmd_h.Parameters.AddWithValue("@salmali", salmali)
            cmd_h.Parameters.AddWithValue("@r", CInt(h(0)))
            cmd_h.Parameters.AddWithValue("@code_h", h(1))
            cmd_h.Parameters.AddWithValue("@name_h", h(2))
            cmd_h.Parameters.AddWithValue("@code_g", g)
            cmd_h.Parameters.AddWithValue("@code_k", CInt(h(3)))
            ' code_m 4 is fixed for both rows. It matches the "004" ending of each code_h, the
            ' fourth slot after the m 1 to m 3 pairs written in sabt_khaliDeh.
            cmd_h.Parameters.AddWithValue("@code_m", 4)
            cmd_h.Parameters.AddWithValue("@code_t", 0)
            cmd_h.Parameters.AddWithValue("@code_a", code_a)
            cmd_h.Parameters.AddWithValue("@code_sh", code_sh)
            cmd_h.Parameters.AddWithValue("@code_b", code_b)
            cmd_h.Parameters.AddWithValue("@code_da", code_da)
            cmd_h.Parameters.AddWithValue("@code_dy", code_dy)
            ' There is no Try around this call. If the r 13 insert throws, the loop ends and r 14
            ' is never written.
            cmd_h.ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' Lists the fiscal years of the current organisation (set_data codes) in code order. Written
    ''' from Miritor's Form_salmali, this form's twin.
    ''' </summary>
    Public Sub db_show()
        ' Filters sal_mali on all five organisation codes, each passed through SqlText before
        ' being quoted, and sorts by code so the grid lists years in code order.
        Dim dt1 As DataTable = objDbfunctions.FunQry("SELECT * FROM sal_mali   where code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' order by code", ClsFunction.DataType.DataTable)
        ' With AutoGenerateColumns off, only the columns already defined on the grid appear. The
        ' five assignments below need at least five such columns, or Columns(i) throws.
        DataGridView1.AutoGenerateColumns = False
        ' The old binding is cleared before the new table is attached, so the grid rebinds to dt1
        ' even when the previous source was another DataTable.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dt1
        ' Columns are bound by position: 0 to the year code, 1 to name, 2 and 3 to the start and
        ' end dates, and 4 to name_sal_gabl.
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(2).DataPropertyName = "shoro"
        DataGridView1.Columns(3).DataPropertyName = "payan"
        DataGridView1.Columns(4).DataPropertyName = "name_sal_gabl"
    End Sub

    ''' <summary>
    ''' Next free year code of the organisation (1 when it has none).
    ''' </summary>
    Private Function max_code() As Integer
        ' max(code) always returns one row; it holds NULL when the organisation has no year, which
        ' the next check catches.
        Dim dt As DataTable = objDbfunctions.FunQry("SELECT max(code) FROM sal_mali  where code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
        ' The maximum goes through ToString and Val, so it works whether code is stored as text or
        ' a number. A maximum of 7 gives 8, and NULL falls through to 1.
        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0).Item(0)) Then Return CInt(Val(dt.Rows(0).Item(0).ToString)) + 1
        Return 1
    End Function

    ''' <summary>
    ''' Prepares the form for a new year: reloads the list, proposes the next code and the year after
    ''' the latest end date (yyyy/01/01 to yyyy/12/30, or 12/29 when 12/30 is no date), and lists
    ''' the earlier years in ComboBox1 with the latest selected.
    ''' </summary>
    Public Sub new1()
        ' new1 refreshes the grid first, because the date proposal below only runs when the grid
        ' shows at least one year.
        db_show()
        ' The Integer from max_code is converted to text when it is assigned. sabt_khaliDeh and
        ' SaveAll later read this box as the year code.
        TextBoxX1.Text = max_code()
        TextBoxX2.Text = ""
        Me.ActiveControl = TextBoxX1
        TextBoxX1.SelectAll()
        ' The empty Catch covers a grid with no rows, where CurrentRow is Nothing and .Selected
        ' throws. Clearing the selection leaves no year looking chosen for the new entry.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        ' The latest end date of the organisation's years, read as text. Only its first four
        ' characters are used below, as the year.
        Dim dtp As DataTable = objDbfunctions.FunQry("SELECT max(payan) FROM sal_mali  where code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' ", ClsFunction.DataType.DataTable)
        ' Dates are proposed only when earlier years exist. For a first year both boxes are
        ' cleared and must be typed in; the aggregate row alone would give Val("") = 0 and a
        ' proposed year of 1.
        If DataGridView1.Rows.Count > 0 AndAlso dtp.Rows.Count > 0 Then
            ' Mid takes characters 1 to 4 of the latest end date: "1402/12/29" gives 1402, so sal
            ' is 1403 and the new year starts "1403/01/01".
            Dim sal As Integer = CInt(Val(Mid(dtp.Rows(0).Item(0).ToString, 1, 4))) + 1
            TextBoxX3.Text = sal & "/01/01"
            ' For sal 1403 the month-12 day 30 text is passed to shamsi_to_miliadi.tabdil, and
            ' IsDate is applied to what comes back. If that is a date the year ends on
            ' "1403/12/30", otherwise on "1403/12/29".
            If IsDate(shamsi_to_miliadi.tabdil(sal & "/12/30")) = True Then
                TextBoxX4.Text = sal & "/12/30"
            Else
                TextBoxX4.Text = sal & "/12/29"
            End If
        Else
            TextBoxX3.Text = ""
            TextBoxX4.Text = ""
        End If
        ' Both date boxes are re-enabled on each new entry, whether or not dates were proposed, so
        ' the proposal can always be edited.
        TextBoxX3.Enabled = True
        TextBoxX4.Enabled = True
        ' The previous-year list is the organisation's years whose payan is less than the proposed
        ' start, compared as the SQL types decide. With start "1403/01/01", a year ending
        ' "1402/12/29" qualifies.
        Dim dtg As DataTable = objDbfunctions.FunQry("SELECT name,code from sal_mali   where payan  < '" & SqlText(Trim(TextBoxX3.Text)) & "' and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' order by code", ClsFunction.DataType.DataTable)
        ComboBox1.Items.Clear()
        For Each r As DataRow In dtg.Rows
            ' Only the year name is added to the list. The combo keeps no code, so whatever reads
            ' the selection gets the name alone.
            ComboBox1.Items.Add(Trim(r.Item(0).ToString))
        Next
        ' Rows come in code order, so the last index is the year with the highest code among those
        ' listed. An empty list leaves SelectedIndex untouched.
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1
        ' This runs after ActiveControl was set to TextBoxX1, so the cursor ends up in TextBoxX2,
        ' the name box, which was emptied above.
        TextBoxX2.Focus()
    End Sub

    ''' <summary>
    ''' CheckBox1 ("all villages"): saves the year in TextBoxX2..TextBoxX4 for every registered
    ''' village (dehyari.sabt = 1), each under its own next code, then returns to the village that
    ''' was chosen and refreshes the list.
    ''' </summary>
    Private Sub SaveAll()
        ' Anything but a Yes answer leaves before any code is changed, so a No touches neither the
        ' shared codes nor the database.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برای همه دهیاری ها ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        ' The current organisation's codes are kept here because the loop overwrites set_data and
        ' this form's own code fields for each village, and the Finally block puts them back.
        Dim a As String = set_data.code_a, sh As String = set_data.code_sh, b As String = set_data.code_b, da As String = set_data.code_da, dy As String = set_data.code_dy
        ' Only villages whose sabt column equals '1' are taken, in code_dy order, which is the
        ' order their years are saved.
        Dim dt_deh As DataTable = objDbfunctions.FunQry("select code_a,code_sh,code_b,code_da,code_dy from dehyari where sabt='1' order by code_dy", ClsFunction.DataType.DataTable)
        ' alldeh stays True for the whole loop. The Finally block resets it even when a village
        ' throws outside the inner Try.
        alldeh = True
        Try
            For Each r As DataRow In dt_deh.Rows
                set_data.code_a = Trim(r("code_a").ToString)
                set_data.code_sh = Trim(r("code_sh").ToString)
                set_data.code_b = Trim(r("code_b").ToString)
                set_data.code_da = Trim(r("code_da").ToString)
                set_data.code_dy = Trim(r("code_dy").ToString)
                ' Both copies of the codes are set to the same village, so code that reads
                ' set_data and code that reads this form's fields, such as the inserts above,
                ' agree on the target.
                code_a = set_data.code_a : code_sh = set_data.code_sh : code_b = set_data.code_b : code_da = set_data.code_da : code_dy = set_data.code_dy
                ' Each village gets its own next code: one whose highest code is 3 gets 4, and one
                ' with no years gets 1. The date and name boxes keep the same values for every
                ' village.
                TextBoxX1.Text = max_code()
                ' A village whose save throws is skipped without a message, and the loop goes on
                ' to the next village.
                Try
                    sabt()
                Catch ex As Exception
                End Try
            Next
        Finally
            alldeh = False
            ' Restores set_data and the form's codes to the organisation chosen before the loop,
            ' so later screens are not left on the last village processed.
            set_data.code_a = a : set_data.code_sh = sh : set_data.code_b = b : set_data.code_da = da : set_data.code_dy = dy
            code_a = a : code_sh = sh : code_b = b : code_da = da : code_dy = dy
        End Try
        db_show()
        ' new1 reloads the list for the restored organisation and proposes its next code again,
        ' replacing the last village's code still left in TextBoxX1.
        new1()
    End Sub
End Class
