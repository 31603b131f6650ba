' Posts an accounting voucher for the cheques ticked in Form_Kh_Nagd's DataGridView1.
' sabt_Form_Kh_Nagd either creates a new sanad1 header (sabt_new True) or adds lines to the
' voucher selected in DataGridView2, and then writes debit and credit lines into sanad2. The
' voucher code i and the running line number j are fixed before the row loop and shared by every
' insert. Because j rises by one after each line, the lines written by one call get consecutive r
' values. Each ticked row follows one of two paths: the nagde path (a bank debit, income credits
' from daryaft_daramad, then two grid-coded lines) or the other path (rewriting daryaft2's bank
' codes, then four lines). At the end the voucher code is stored on nagde_vagozari_daryafty1 and
' shown back on Form_Kh_Nagd; every early exit returns False.
Option Compare Text
Imports calriro.ClsFunction
Imports System.Data.SqlClient
Partial Public Class Form_sabt_sanad_d
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Callers must set sabt_new and fill Form_Kh_Nagd before calling: the bank codes code_gb to
    ''' code_t2b, the texts t1, t2, t4 and t6, r1, nagde, and a DataGridView1 with at least 27
    ''' columns, since indices up to 26 are read. When sabt_new is False, DataGridView2 must also
    ''' have a current row. The result is True only when the method runs to its last line.
    ''' Exceptions from any query are not caught here and reach the caller.
    ''' </summary>
    Public Function sabt_Form_Kh_Nagd() As Boolean
        Dim flag_ins As Boolean = False
        ' test_hasab receives the five bank codes and a fixed label. If it returns False, the
        ' method leaves before any query runs, and Exit Function then returns the Boolean default,
        ' False.
        If test_hasab(Form_Kh_Nagd.code_gb, Form_Kh_Nagd.code_kb, Form_Kh_Nagd.code_mb, Form_Kh_Nagd.code_tb, Form_Kh_Nagd.code_t2b, "حساب بانک") = False Then
            Exit Function
        End If
        ' One adapter is reused for every lookup by swapping its CommandText. Each Fill adds a
        ' table with a new name to the same DataSet, so the results of earlier queries stay
        ' readable by name.
        Dim da As New SqlDataAdapter
        Dim dt As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = setcon()
        ' i ends up as the voucher code (code_s) and j as the next line number (r). Both are
        ' shared by every sanad2 insert below.
        Dim i, j As Integer
        i = 0 : j = 0
        ' Append mode: the lines go onto an existing voucher instead of a new header.
        If sabt_new = False Then
            ' max(r) is read from table sanad for the form's date within the current salmali. An
            ' aggregate always returns one row. When no line matches, the maximum is NULL, Val
            ' turns its text into 0, and j becomes 1.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad  where date_s=@date_s and  salmali='" & id_salmali.ToString & "'"
            da.SelectCommand.Parameters.AddWithValue("@date_s", Trim(Form_Kh_Nagd.t2.Text))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(dt, "sanad2")
            ' The voucher read is the one selected in DataGridView2.
            da.SelectCommand.CommandText = "SELECT date_s,code_s FROM  sanad1  where code_s=@code_s and  salmali='" & id_salmali.ToString & "'"
            ' CurrentRow must not be Nothing here, otherwise reading Cells(0) throws. @date_s from
            ' the previous query stays in the parameter collection while @code_s is added.
            da.SelectCommand.Parameters.AddWithValue("@code_s", DataGridView2.CurrentRow.Cells(0).Value)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(dt, "sanad1")
            ' When that voucher is missing or its date differs from the form's, the mismatch
            ' message is shown.
            ' Under Option Compare Text the comparison of the trimmed values is
            ' case-insensitive.
            If dt.Tables("sanad1").Rows.Count = 0 OrElse Trim(dt.Tables("sanad1").Rows(0).Item(0)) <> (Trim(Form_Kh_Nagd.t2.Text)) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Nothing has been written yet at this exit, so leaving here changes no table.
                Exit Function
            End If
            ' The chosen voucher supplies the voucher code, even when several share the date.
            i = Val(dt.Tables("sanad1").Rows(0).Item(1).ToString)
            ' For example, if the largest r found for that date is 7, j becomes 8, and the new
            ' lines are numbered 8, 9 and so on after the existing ones.
            j = Val(dt.Tables("sanad2").Rows(0).Item(0).ToString) + 1
        End If
        ' New-voucher mode: a header row is inserted first, and its code becomes i.
        If sabt_new = True Then
            da.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali='" & id_salmali.ToString & "'"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(dt, "sanad")
            ' This compares strings, and Option Compare Text makes the comparison textual. It
            ' therefore orders dates correctly only when they share one fixed-width layout. When
            ' no voucher exists yet for the salmali, the maximum is NULL, and its text is never
            ' greater than the entered date, so the check passes.
            If Form_Kh_Nagd.t2.Text < dt.Tables("sanad").Rows(0).Item(0).ToString Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
            ' The new voucher code is one above the highest code_s in sanad1 for the salmali. For
            ' example, a maximum of 41 gives 42. A NULL maximum becomes 0 through Val, which gives
            ' 1.
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali='" & id_salmali.ToString & "'"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(dt, "sanad11")
            Dim code_s_jadid As Integer
            If dt.Tables("sanad11").Rows.Count > 0 Then
                code_s_jadid = Val(dt.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                code_s_jadid = 1
            End If
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = setcon()
            ' The header starts with an empty sharh, taraz set to True, and sabt_m and sabt_g set
            ' to False. The form-level values code_a, code_sh, code_b, code_da and code_dy are
            ' stamped here and on every line below.
            cmd.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            cmd.Parameters.AddWithValue("@code_s", code_s_jadid)
            cmd.Parameters.AddWithValue("@date_s", Form_Kh_Nagd.t2.Text)
            cmd.Parameters.AddWithValue("@sharh", "")
            cmd.Parameters.AddWithValue("@taraz", True)
            cmd.Parameters.AddWithValue("@sabt_m", False)
            cmd.Parameters.AddWithValue("@sabt_g", False)
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            cmd.ExecuteNonQuery()
            ' After the insert, Atf on the header row that matches the new code, the salmali and
            ' the five form-level codes is set to the same number as code_s. With code 42, for
            ' example, Atf becomes 42.
            objDbfunctions.FunQry("update sanad1 set Atf='" & code_s_jadid & "'  where code_s='" & code_s_jadid & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
            i = code_s_jadid
            ' A fresh voucher numbers its lines from r = 1.
            j = 1
        End If

        Dim sharh1 As String
        ' Every grid row is visited, but only rows whose column 8 holds True produce lines. A
        ' DBNull value in column 8 is skipped before the True test.
        For gh As Integer = 0 To Form_Kh_Nagd.DataGridView1.Rows.Count - 1
            If IsDBNull(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(8).Value) = False Then
                If Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(8).Value = True Then
                    ' The description combines one of two fixed prefixes, chosen by r1, with t1, a
                    ' dash and the row's column 2. There is no separator between the prefix and
                    ' t1. For example, t1 "15" and column 2 "A12" give prefix & "15 - A12".
                    sharh1 = ""
                    If Form_Kh_Nagd.r1.Checked = True Then
                        sharh1 = "نقد کردن چک" & Trim(Form_Kh_Nagd.t1.Text) & " - " & Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(2).Value.ToString)
                    Else
                        sharh1 = "واگذاری چک به بانک" & Trim(Form_Kh_Nagd.t1.Text) & " - " & Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(2).Value.ToString)
                    End If
                    ' A non-blank t6 is appended after another " - ". Under Option Compare Text
                    ' the blank test is on the trimmed text.
                    If Not (Trim(Form_Kh_Nagd.t6.Text) = "") Then
                        sharh1 = sharh1 & " - " & Trim(Form_Kh_Nagd.t6.Text)
                    End If
                    ' nagde path: one bank debit line, then one credit line per matching
                    ' daryaft_daramad row, then a debit/credit pair coded from the grid. This adds
                    ' 3 plus the number of income rows to j for each ticked row.
                    If Form_Kh_Nagd.nagde = True Then
                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = setcon()
                        ' Bank debit line: code_g to code_t2 come from Form_Kh_Nagd's bank codes,
                        ' and t4 serves as both code_h and code_h_m. code_mh is 0, the cheque
                        ' amount from column 1 goes to mab_bad, and column 2 goes to sh_fish.
                        cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                        cmd.Parameters.AddWithValue("@code_s", i)
                        cmd.Parameters.AddWithValue("@r", j)
                        cmd.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Nagd.t4.Text))
                        cmd.Parameters.AddWithValue("@code_g", Val(Form_Kh_Nagd.code_gb))
                        cmd.Parameters.AddWithValue("@code_k", Val(Form_Kh_Nagd.code_kb))
                        cmd.Parameters.AddWithValue("@code_m", Val(Form_Kh_Nagd.code_mb))
                        cmd.Parameters.AddWithValue("@code_t", Val(Form_Kh_Nagd.code_tb))
                        cmd.Parameters.AddWithValue("@code_mh", 0)
                        cmd.Parameters.AddWithValue("@sharh_articl", sharh1)
                        cmd.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(1).Value.ToString))
                        cmd.Parameters.AddWithValue("@mab_bas", 0)
                        cmd.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.t4.Text))
                        cmd.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(2).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_a", code_a)
                        cmd.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd.Parameters.AddWithValue("@code_b", code_b)
                        cmd.Parameters.AddWithValue("@code_da", code_da)
                        cmd.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Nagd.code_t2b))
                        cmd.Parameters.AddWithValue("@code_goroh", 0)
                        cmd.Parameters.AddWithValue("@code_zirgoroh", 0)
                        cmd.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                        cmd.Parameters.AddWithValue("@noe_atf", "نقد چک")
                        cmd.ExecuteNonQuery()
                        ' Raising j right after each successful insert keeps r unique among the
                        ' lines this call writes. Every insert path below follows the same
                        ' pattern.
                        j = j + 1
                        Dim dta2 As New DataTable
                        Dim dt_tafzili As New DataTable
                        ' Column 25 of the grid row is used as the daryaft_daramad id. Each
                        ' matching row yields one credit line for its own mablag_chek, not for the
                        ' cheque amount in column 1. When no row matches, no income line is
                        ' written and the loop goes straight on to the grid pair.
                        dt_tafzili = objDbfunctions.FunQry("SELECT        code_g_daramad,code_k_daramad,code_m_daramad,code_t_daramad,code_t2_daramad,mablag_chek,code_gv_daramad,code_zv_daramad  FROM  daryaft_daramad   where salmali='" & id_salmali.ToString & "' and id=" & Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(25).Value.ToString) & " ", DataType.DataTable)
                        If dt_tafzili.Rows.Count > 0 Then
                            For gha As Integer = 0 To dt_tafzili.Rows.Count - 1
                                cmd = New SqlClient.SqlCommand
                                cmd.Connection = setcon()
                                cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                cmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                                cmd.Parameters.AddWithValue("@code_s", i)
                                cmd.Parameters.AddWithValue("@r", j)
                                ' The account code_h is looked up by the five codes of the income
                                ' row. Rows(0) needs at least one match; if there is none it
                                ' throws, and the lines already inserted for this call stay
                                ' written, since no transaction is begun in this method.
                                dta2 = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & Val(dt_tafzili.Rows(gha).Item(0).ToString) & " and code_k=" & Val(dt_tafzili.Rows(gha).Item(1).ToString) & " and code_m=" & Val(dt_tafzili.Rows(gha).Item(2).ToString) & " and code_t=" & Val(dt_tafzili.Rows(gha).Item(3).ToString) & " and  code_t2=" & Val(dt_tafzili.Rows(gha).Item(4).ToString) & " and salmali='" & id_salmali.ToString & "' ", DataType.DataTable)
                                cmd.Parameters.AddWithValue("@code_h", Trim(dta2.Rows(0).Item(0).ToString))
                                cmd.Parameters.AddWithValue("@code_g", Val(dt_tafzili.Rows(gha).Item(0).ToString))
                                cmd.Parameters.AddWithValue("@code_k", Val(dt_tafzili.Rows(gha).Item(1).ToString))
                                cmd.Parameters.AddWithValue("@code_m", Val(dt_tafzili.Rows(gha).Item(2).ToString))
                                cmd.Parameters.AddWithValue("@code_t", Val(dt_tafzili.Rows(gha).Item(3).ToString))
                                ' A zero code_gv_daramad gives code_mh 0. Otherwise the trimmed
                                ' texts of code_gv_daramad and code_zv_daramad are joined. For
                                ' example, "3" and "12" give "312".
                                If Val(dt_tafzili.Rows(gha)("code_gv_daramad").ToString) = 0 Then
                                    cmd.Parameters.AddWithValue("@code_mh", 0)
                                Else
                                    cmd.Parameters.AddWithValue("@code_mh", Trim(dt_tafzili.Rows(gha)("code_gv_daramad").ToString) & Trim(dt_tafzili.Rows(gha)("code_zv_daramad").ToString))
                                End If

                                cmd.Parameters.AddWithValue("@sharh_articl", sharh1)
                                cmd.Parameters.AddWithValue("@mab_bad", 0)

                                cmd.Parameters.AddWithValue("@mab_bas", Val(dt_tafzili.Rows(gha).Item(5).ToString))
                                If Val(dt_tafzili.Rows(gha)("code_gv_daramad").ToString) = 0 Then
                                    cmd.Parameters.AddWithValue("@code_h_m", Trim(dta2.Rows(0).Item(0).ToString))
                                Else
                                    ' The same test extends the looked-up code_h with the two
                                    ' group texts. For example, code_h "1101" with "3" and "12"
                                    ' gives "1101312".
                                    cmd.Parameters.AddWithValue("@code_h_m", Trim(dta2.Rows(0).Item(0).ToString) & Trim(dt_tafzili.Rows(gha)("code_gv_daramad").ToString) & Trim(dt_tafzili.Rows(gha)("code_zv_daramad").ToString))
                                End If

                                cmd.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(2).Value.ToString))
                                cmd.Parameters.AddWithValue("@code_a", code_a)
                                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd.Parameters.AddWithValue("@code_b", code_b)
                                cmd.Parameters.AddWithValue("@code_da", code_da)
                                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                                cmd.Parameters.AddWithValue("@code_t2", Val(dt_tafzili.Rows(gha).Item(4).ToString))
                                cmd.Parameters.AddWithValue("@code_goroh", Val(dt_tafzili.Rows(gha).Item("code_gv_daramad").ToString))
                                cmd.Parameters.AddWithValue("@code_zirgoroh", Val(dt_tafzili.Rows(gha).Item("code_zv_daramad").ToString))
                                cmd.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                                cmd.Parameters.AddWithValue("@noe_atf", "نقد چک")
                                cmd.ExecuteNonQuery()
                                j = j + 1
                            Next
                        End If

                        ' Debit line from the grid row: code_h comes from column 9, the codes from
                        ' columns 13 to 17, code_mh from column 10 and the groups from columns 18
                        ' and 19, with column 1's amount in mab_bad.
                        cmd = New SqlClient.SqlCommand
                        cmd.Connection = setcon()
                        cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                        cmd.Parameters.AddWithValue("@code_s", i)
                        cmd.Parameters.AddWithValue("@r", j)
                        cmd.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(9).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_g", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(13).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_k", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(14).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_m", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(15).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_t", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(16).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(10).Value.ToString))
                        cmd.Parameters.AddWithValue("@sharh_articl", sharh1)
                        cmd.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(1).Value.ToString))
                        cmd.Parameters.AddWithValue("@mab_bas", 0)
                        ' Column 10 is appended to code_h_m only when its numeric value is above
                        ' zero. For example, column 9 "2201" with column 10 "5" gives "22015",
                        ' while a 0 or blank column 10 leaves "2201".
                        If Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(10).Value.ToString) > 0 Then
                            cmd.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(9).Value.ToString) & Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(10).Value.ToString)))
                        Else
                            cmd.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(9).Value.ToString)))
                        End If

                        cmd.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(2).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_a", code_a)
                        cmd.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd.Parameters.AddWithValue("@code_b", code_b)
                        cmd.Parameters.AddWithValue("@code_da", code_da)
                        cmd.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(17).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(18).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(19).Value.ToString))
                        cmd.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                        cmd.Parameters.AddWithValue("@noe_atf", "نقد چک")
                        cmd.ExecuteNonQuery()
                        j = j + 1
                        ' Credit counterpart of the previous line, taken from columns 11, 20 to
                        ' 24, 12, 25 and 26, with the same column 1 amount in mab_bas. The pair
                        ' therefore carries equal debit and credit amounts. Column 25, used above
                        ' as the daryaft_daramad id, is written here as code_goroh.
                        Dim cmd1 As New SqlClient.SqlCommand
                        cmd1.Connection = setcon()
                        cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd1.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                        cmd1.Parameters.AddWithValue("@code_s", i)
                        cmd1.Parameters.AddWithValue("@r", j)
                        cmd1.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(11).Value.ToString))
                        cmd1.Parameters.AddWithValue("@code_g", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(20).Value.ToString))
                        cmd1.Parameters.AddWithValue("@code_k", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(21).Value.ToString))
                        cmd1.Parameters.AddWithValue("@code_m", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(22).Value.ToString))
                        cmd1.Parameters.AddWithValue("@code_t", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(23).Value.ToString))
                        cmd1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(12).Value.ToString))
                        cmd1.Parameters.AddWithValue("@sharh_articl", sharh1)
                        cmd1.Parameters.AddWithValue("@mab_bad", 0)
                        cmd1.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(1).Value.ToString))
                        If Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(12).Value.ToString) > 0 Then
                            cmd1.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(11).Value.ToString) & Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(12).Value.ToString)))
                        Else
                            cmd1.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(11).Value.ToString)))
                        End If
                        cmd1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(2).Value.ToString))
                        cmd1.Parameters.AddWithValue("@code_a", code_a)
                        cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd1.Parameters.AddWithValue("@code_b", code_b)
                        cmd1.Parameters.AddWithValue("@code_da", code_da)
                        cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd1.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(24).Value.ToString))
                        cmd1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(25).Value.ToString))
                        cmd1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(26).Value.ToString))

                        cmd1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                        cmd1.Parameters.AddWithValue("@noe_atf", "نقد چک")
                        cmd1.ExecuteNonQuery()
                        j = j + 1

                    End If
                    ' Second path: this runs when nagde is False, so for a given row exactly one
                    ' of the two blocks runs.
                    If Form_Kh_Nagd.nagde = False Then

                        ' The daryaft2 row whose id matches column 25 receives the form's bank
                        ' codes before any line for this path is written. The SQL is built by
                        ' joining strings and run through FunQry.
                        objDbfunctions.FunQry("update daryaft2 set code_g_bank='" & Form_Kh_Nagd.code_gb & "',code_k_bank='" & Form_Kh_Nagd.code_kb & "',code_m_bank='" & Form_Kh_Nagd.code_mb & "',code_t_bank='" & Form_Kh_Nagd.code_tb & "',code_t2_bank='" & Form_Kh_Nagd.code_t2b & "' where id='" & Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(25).Value.ToString) & "' ", DataType.DataTable)
                        ' Debit line with the same column layout as the grid debit in the nagde
                        ' path (columns 9, 10 and 13 to 19).
                        Dim cmd6 As New SqlClient.SqlCommand
                        cmd6.Connection = setcon()
                        cmd6.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd6.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                        cmd6.Parameters.AddWithValue("@code_s", i)
                        cmd6.Parameters.AddWithValue("@r", j)
                        cmd6.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(9).Value.ToString))
                        cmd6.Parameters.AddWithValue("@code_g", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(13).Value.ToString))
                        cmd6.Parameters.AddWithValue("@code_k", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(14).Value.ToString))
                        cmd6.Parameters.AddWithValue("@code_m", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(15).Value.ToString))
                        cmd6.Parameters.AddWithValue("@code_t", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(16).Value.ToString))
                        cmd6.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(10).Value.ToString))
                        cmd6.Parameters.AddWithValue("@sharh_articl", sharh1)
                        cmd6.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(1).Value.ToString))
                        cmd6.Parameters.AddWithValue("@mab_bas", 0)
                        If Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(10).Value.ToString) > 0 Then
                            cmd6.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(9).Value.ToString) & Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(10).Value.ToString))
                        Else
                            cmd6.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(9).Value.ToString))
                        End If
                        cmd6.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(2).Value.ToString))
                        cmd6.Parameters.AddWithValue("@code_a", code_a)
                        cmd6.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd6.Parameters.AddWithValue("@code_b", code_b)
                        cmd6.Parameters.AddWithValue("@code_da", code_da)
                        cmd6.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd6.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(17).Value.ToString))
                        cmd6.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(18).Value.ToString))
                        cmd6.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(19).Value.ToString))
                        cmd6.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                        cmd6.Parameters.AddWithValue("@noe_atf", "نقد چک")
                        ' Errors from this insert are passed on to the caller, so the credit line
                        ' below is posted only after this debit line was stored.
                        Try
                            cmd6.ExecuteNonQuery()
                        Catch ex As Exception
                            Throw
                        End Try

                        j = j + 1
                        ' Credit counterpart with the same column layout as the grid credit in the
                        ' nagde path (columns 11, 12 and 20 to 26). Its amount in mab_bas equals
                        ' the previous debit.
                        Dim cmd7 As New SqlClient.SqlCommand
                        cmd7.Connection = setcon()
                        cmd7.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd7.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                        cmd7.Parameters.AddWithValue("@code_s", i)
                        cmd7.Parameters.AddWithValue("@r", j)
                        cmd7.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(11).Value.ToString))
                        cmd7.Parameters.AddWithValue("@code_g", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(20).Value.ToString))
                        cmd7.Parameters.AddWithValue("@code_k", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(21).Value.ToString))
                        cmd7.Parameters.AddWithValue("@code_m", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(22).Value.ToString))
                        cmd7.Parameters.AddWithValue("@code_t", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(23).Value.ToString))
                        cmd7.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(12).Value.ToString))
                        cmd7.Parameters.AddWithValue("@sharh_articl", sharh1)
                        cmd7.Parameters.AddWithValue("@mab_bad", 0)
                        cmd7.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(1).Value.ToString))
                        If Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(12).Value.ToString) > 0 Then
                            cmd7.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(11).Value.ToString) & Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(12).Value.ToString))
                        Else
                            cmd7.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(11).Value.ToString))
                        End If
                        cmd7.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(2).Value.ToString))
                        cmd7.Parameters.AddWithValue("@code_a", code_a)
                        cmd7.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd7.Parameters.AddWithValue("@code_b", code_b)
                        cmd7.Parameters.AddWithValue("@code_da", code_da)
                        cmd7.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd7.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(24).Value.ToString))
                        cmd7.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(25).Value.ToString))
                        cmd7.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(26).Value.ToString))
                        cmd7.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                        cmd7.Parameters.AddWithValue("@noe_atf", "نقد چک")
                        cmd7.ExecuteNonQuery()
                        j = j + 1

                        Dim dt_daryaft2 As New DataTable
                        ' Columns 0 to 6 of the result describe one account (the _t_a set plus its
                        ' gv and zv group codes), and columns 7 to 13 describe another (the _h_a
                        ' set). noe is compared with '3' as a string by SQL Server.
                        dt_daryaft2 = objDbfunctions.FunQry("SELECT     code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a,code_gv_t_a,code_zv_t_a, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a,code_gv_h_a,code_zv_h_a  FROM daryaft2 where id='" & Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(25).Value.ToString) & "' and noe<'3' ", DataType.DataTable)
                        If dt_daryaft2.Rows.Count < 1 Then
                            ' When no row with noe below '3' exists, the same id is read without
                            ' that filter. Fixed literal codes replace both five-part account
                            ' sets, while the gv and zv columns still come from the row. If
                            ' daryaft2 has no row with this id at all, the table stays empty and
                            ' Rows(0) below throws.
                            dt_daryaft2 = objDbfunctions.FunQry("SELECT     '9' as code_g_t_a,'16' as  code_k_t_a,'1' as  code_m_t_a, '0' as code_t_t_a,'0' as  code_t2_t_a,code_gv_t_a,code_zv_t_a,'9' as  code_g_h_a, '15' as code_k_h_a,'1' as code_m_h_a, '0' as code_t_h_a,'0' as  code_t2_h_a,code_gv_h_a,code_zv_h_a  FROM daryaft2 where id='" & Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(25).Value.ToString) & "'  ", DataType.DataTable)
                        End If
                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = setcon()
                        cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                        cmd.Parameters.AddWithValue("@code_s", i)
                        cmd.Parameters.AddWithValue("@r", j)
                        ' code_h is whatever Form_tarif_hasab.code_hasab returns for the five
                        ' codes in columns 0 to 4. The same call is repeated for code_h_m below.
                        cmd.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(dt_daryaft2.Rows(0).Item(0).ToString), Val(dt_daryaft2.Rows(0).Item(1).ToString), Val(dt_daryaft2.Rows(0).Item(2).ToString), Val(dt_daryaft2.Rows(0).Item(3).ToString), Val(dt_daryaft2.Rows(0).Item(4).ToString))))

                        cmd.Parameters.AddWithValue("@code_g", Val(dt_daryaft2.Rows(0).Item(0).ToString))
                        cmd.Parameters.AddWithValue("@code_k", Val(dt_daryaft2.Rows(0).Item(1).ToString))
                        cmd.Parameters.AddWithValue("@code_m", Val(dt_daryaft2.Rows(0).Item(2).ToString))
                        cmd.Parameters.AddWithValue("@code_t", Val(dt_daryaft2.Rows(0).Item(3).ToString))
                        ' The gv and zv texts are joined before Val. For example, "3" and "07"
                        ' give "307", which becomes 307. Two NULL columns give 0, and the test
                        ' below then leaves code_h_m as the bare account code.
                        cmd.Parameters.AddWithValue("@code_mh", Val(dt_daryaft2.Rows(0).Item(5).ToString + dt_daryaft2.Rows(0).Item(6).ToString))
                        cmd.Parameters.AddWithValue("@sharh_articl", sharh1)
                        cmd.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(1).Value.ToString))
                        cmd.Parameters.AddWithValue("@mab_bas", 0)
                        If Val(dt_daryaft2.Rows(0).Item(5).ToString + dt_daryaft2.Rows(0).Item(6).ToString) > 0 Then
                            cmd.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(dt_daryaft2.Rows(0).Item(0).ToString), Val(dt_daryaft2.Rows(0).Item(1).ToString), Val(dt_daryaft2.Rows(0).Item(2).ToString), Val(dt_daryaft2.Rows(0).Item(3).ToString), Val(dt_daryaft2.Rows(0).Item(4).ToString))) & Trim(dt_daryaft2.Rows(0).Item(5).ToString + dt_daryaft2.Rows(0).Item(6).ToString))
                        Else
                            cmd.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(dt_daryaft2.Rows(0).Item(0).ToString), Val(dt_daryaft2.Rows(0).Item(1).ToString), Val(dt_daryaft2.Rows(0).Item(2).ToString), Val(dt_daryaft2.Rows(0).Item(3).ToString), Val(dt_daryaft2.Rows(0).Item(4).ToString))))
                        End If
                        cmd.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(2).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_a", code_a)
                        cmd.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd.Parameters.AddWithValue("@code_b", code_b)
                        cmd.Parameters.AddWithValue("@code_da", code_da)
                        cmd.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd.Parameters.AddWithValue("@code_t2", Val(dt_daryaft2.Rows(0).Item(4).ToString))
                        cmd.Parameters.AddWithValue("@code_goroh", Val(dt_daryaft2.Rows(0).Item(5).ToString))
                        cmd.Parameters.AddWithValue("@code_zirgoroh", Val(dt_daryaft2.Rows(0).Item(6).ToString))
                        cmd.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                        cmd.Parameters.AddWithValue("@noe_atf", "نقد چک")
                        cmd.ExecuteNonQuery()
                        j = j + 1

                        ' Credit line built from columns 7 to 13 for column 1's amount, which
                        ' balances the debit just written. Here code_mh receives the trimmed
                        ' joined text itself; Val is applied only for the greater-than-zero test.
                        Dim cmd8 As New SqlClient.SqlCommand
                        cmd8.Connection = setcon()
                        cmd8.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd8.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                        cmd8.Parameters.AddWithValue("@code_s", i)
                        cmd8.Parameters.AddWithValue("@r", j)
                        cmd8.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(dt_daryaft2.Rows(0).Item(7).ToString), Val(dt_daryaft2.Rows(0).Item(8).ToString), Val(dt_daryaft2.Rows(0).Item(9).ToString), Val(dt_daryaft2.Rows(0).Item(10).ToString), Val(dt_daryaft2.Rows(0).Item(11).ToString))))
                        cmd8.Parameters.AddWithValue("@code_g", Val(dt_daryaft2.Rows(0).Item(7).ToString))
                        cmd8.Parameters.AddWithValue("@code_k", Val(dt_daryaft2.Rows(0).Item(8).ToString))
                        cmd8.Parameters.AddWithValue("@code_m", Val(dt_daryaft2.Rows(0).Item(9).ToString))
                        cmd8.Parameters.AddWithValue("@code_t", Val(dt_daryaft2.Rows(0).Item(10).ToString))
                        cmd8.Parameters.AddWithValue("@code_mh", Trim(dt_daryaft2.Rows(0).Item(12).ToString + dt_daryaft2.Rows(0).Item(13).ToString))
                        cmd8.Parameters.AddWithValue("@sharh_articl", sharh1)
                        cmd8.Parameters.AddWithValue("@mab_bad", 0)
                        cmd8.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(1).Value.ToString))
                        If Val(dt_daryaft2.Rows(0).Item(12).ToString + dt_daryaft2.Rows(0).Item(13).ToString) > 0 Then
                            cmd8.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(dt_daryaft2.Rows(0).Item(7).ToString), Val(dt_daryaft2.Rows(0).Item(8).ToString), Val(dt_daryaft2.Rows(0).Item(9).ToString), Val(dt_daryaft2.Rows(0).Item(10).ToString), Val(dt_daryaft2.Rows(0).Item(11).ToString))) & Trim(dt_daryaft2.Rows(0).Item(12).ToString + dt_daryaft2.Rows(0).Item(13).ToString))
                        Else
                            cmd8.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(dt_daryaft2.Rows(0).Item(7).ToString), Val(dt_daryaft2.Rows(0).Item(8).ToString), Val(dt_daryaft2.Rows(0).Item(9).ToString), Val(dt_daryaft2.Rows(0).Item(10).ToString), Val(dt_daryaft2.Rows(0).Item(11).ToString))))
                        End If

                        cmd8.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(gh).Cells(2).Value.ToString))
                        cmd8.Parameters.AddWithValue("@code_a", code_a)
                        cmd8.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd8.Parameters.AddWithValue("@code_b", code_b)
                        cmd8.Parameters.AddWithValue("@code_da", code_da)
                        cmd8.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd8.Parameters.AddWithValue("@code_t2", Val(dt_daryaft2.Rows(0).Item(11).ToString))
                        cmd8.Parameters.AddWithValue("@code_goroh", Val(dt_daryaft2.Rows(0).Item(12).ToString))
                        cmd8.Parameters.AddWithValue("@code_zirgoroh", Val(dt_daryaft2.Rows(0).Item(13).ToString))
                        cmd8.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                        cmd8.Parameters.AddWithValue("@noe_atf", "نقد چک")
                        cmd8.ExecuteNonQuery()
                        ' On this path every ticked row adds exactly four lines. Starting from j =
                        ' 1, for example, two ticked rows use r 1 to 4 and 5 to 8.
                        j = j + 1

                    End If
                End If
            End If

        Next
        ' This runs even when no grid row was ticked. In new-voucher mode the header inserted
        ' above then stays without lines, and its code is still stored here. The row is matched on
        ' the trimmed t1 text within the salmali.
        Dim cmd4 As New SqlClient.SqlCommand
        cmd4.Connection = setcon()
        cmd4.CommandText = " update nagde_vagozari_daryafty1 set code_s=@code_s where code=@code and salmali='" & id_salmali.ToString & "'"
        cmd4.CommandType = CommandType.Text
        cmd4.Parameters.AddWithValue("@code_s", i)
        cmd4.Parameters.AddWithValue("@code", Trim(Form_Kh_Nagd.t1.Text))
        cmd4.ExecuteNonQuery()
        ' The voucher code is shown in t3, c1 is moved to index 1, and db_show is called. All of
        ' this happens only after every write above has finished.
        Form_Kh_Nagd.t3.Text = i
        Form_Kh_Nagd.c1.SelectedIndex = 1
        Form_Kh_Nagd.db_show()
        ' This clears the local reference to the DataSet that held the lookup tables.
        dt = Nothing
        ' This is reached only when no query threw, so a True result means every statement above
        ' was executed.
        flag_ins = True
        Return flag_ins
    End Function
End Class
