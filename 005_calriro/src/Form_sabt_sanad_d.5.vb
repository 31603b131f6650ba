' Posts accounting-voucher lines for the cheques ticked in Form_Kh_Vosol1's grid. They go either
' onto the voucher selected in DataGridView2 or onto a new voucher header inserted in sanad1. The
' form flag sabt_new picks the path. The existing path checks the date and reads the voucher code
' and the next row number from the database. The new path checks date order, allocates the next
' voucher code and inserts the header. Each ticked row then yields sanad2 lines, from grid cells,
' daryaft_daramad or pish_farz, numbered by one shared counter; finally vosol_bargashti1 is linked
' to the voucher.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Fensaro

Partial Public Class Form_sabt_sanad_d
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when control reaches the end of the body; the two date checks show a
    ''' message and return False. Exceptions from any query are not caught, so they leave the
    ''' function instead of producing False.
    ''' </summary>
    Function sabt_Form_Kh_Vosol() As Boolean
        ' Called again at the end, after t3 and c1 have been set from the result.
        Form_Kh_Vosol1.db_show()

        ' Stays False until the last step, so every jump to ed returns False.
        Dim flg As Boolean = False
        ' One adapter and one DataSet serve every read below; each Fill adds its own named table
        ' (sanad2, sanad1, sanad, sanad11) to ds, so later reads do not overwrite earlier results.
        Dim ad As New System.Data.SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        ad.SelectCommand = New SqlClient.SqlCommand
        ' Every command in this function, reads and inserts alike, gets its connection from
        ' ClsFunction.setcon.
        ad.SelectCommand.Connection = ClsFunction.setcon


        Dim n As Integer

        ' cod_s is the voucher code stamped on every sanad2 line, and rec is the row number for
        ' the next line. rec is raised by one after each insert, so lines for one run get
        ' consecutive numbers.
        Dim cod_s As Integer = 0
        Dim rec As Integer = 0

        ' Path for adding lines to a voucher that already exists; the voucher to use comes from
        ' the current row of DataGridView2.
        If sabt_new = False Then

            ' The highest r among sanad rows with the form's date and the current salmali. The
            ' filter is on date, not on the chosen voucher code. When no row matches, the single
            ' result row holds NULL.
            ad.SelectCommand.CommandText = "SELECT max(r) FROM  sanad  where date_s=@date_s and  salmali='" & set_data.id_salmali.ToString() & "'"
            ' The date is the trimmed text of t2, passed as a parameter; salmali, by contrast, is
            ' concatenated into the SQL text.
            ad.SelectCommand.Parameters.AddWithValue("@date_s", Trim(Form_Kh_Vosol1.t2.Text))
            ad.SelectCommand.CommandType = CommandType.Text
            ad.Fill(ds, "sanad2")
            ' The command keeps its Parameters between fills; this query adds @code_s to @date_s.
            ad.SelectCommand.CommandText = "SELECT date_s,code_s FROM  sanad1  where code_s=@code_s and  salmali='" & set_data.id_salmali.ToString() & "'"
            ' DataGridView2 must have a current row; with none, CurrentRow is Nothing and reading
            ' its cells raises an exception.
            ad.SelectCommand.Parameters.AddWithValue("@code_s", DataGridView2.CurrentRow.Cells(0).Value)
            ad.SelectCommand.CommandType = CommandType.Text
            ad.Fill(ds, "sanad1")
            ' The voucher used is the one selected in DataGridView2, so with several vouchers on
            ' the date the chosen one receives the lines. When it is missing or its date differs
            ' from the form's, the message shows.
            If ds.Tables("sanad1").Rows.Count = 0 OrElse Trim(ds.Tables("sanad1").Rows(0).Item(0)) <> Trim(Form_Kh_Vosol1.t2.Text) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                ' Nothing has been written yet on this path, so leaving here leaves the database
                ' unchanged.
                GoTo ed
            End If
            ' Val reads the leading number of the text form, so a code such as "23" becomes 23.
            cod_s = Val(ds.Tables("sanad1").Rows(0).Item(1).ToString)
            ' If max(r) is 7, the first new line gets r = 8. A NULL maximum turns into "" via
            ' ToString, Val("") is 0, and numbering starts at 1.
            rec = Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1

        End If
        ' Path for a new voucher. sabt_new is Boolean, so exactly one of the two Ifs runs.
        If sabt_new = True Then

            ' Latest date_s over all vouchers of the current salmali.
            ad.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali='" & set_data.id_salmali.ToString() & "'"
            ad.SelectCommand.CommandType = CommandType.Text
            ad.Fill(ds, "sanad")
            ' Plain string comparison under Option Compare Text, so it follows date order only
            ' when both strings share a fixed-width, most-significant-first layout. As text, "9"
            ' is not less than "10", so "9" passes against a stored "10". With no vouchers the
            ' maximum is NULL, ToString gives "", no text is less than "", and the check passes.
            If Form_Kh_Vosol1.t2.Text < ds.Tables("sanad").Rows(0).Item(0).ToString Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                ' The header insert comes after this check, so rejecting here writes nothing.
                GoTo ed
            End If
            ' The next voucher code is the highest code_s of this salmali plus one.
            ad.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali='" & set_data.id_salmali.ToString() & "'"
            ad.SelectCommand.CommandType = CommandType.Text
            ad.Fill(ds, "sanad11")
            ' An aggregate without GROUP BY returns one row even on an empty table. A NULL maximum
            ' becomes Val("") = 0 and n = 1. A maximum of 41 gives n = 42.
            If ds.Tables("sanad11").Rows.Count > 0 Then
            n = Val(ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                n = 1
            End If
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = ClsFunction.setcon
            ' Header row of the new voucher, with sharh empty, taraz True and sabt_m and sabt_g
            ' False. The five set_data codes written here are the same ones the following update
            ' filters on and every sanad2 line carries.
            cmd.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"


            cmd.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
            cmd.Parameters.AddWithValue("@code_s", n)
            ' The date is stored as t2's text exactly as typed; the existing-voucher path trims it
            ' before use.
            cmd.Parameters.AddWithValue("@date_s", Form_Kh_Vosol1.t2.Text)
            cmd.Parameters.AddWithValue("@sharh", "")
            cmd.Parameters.AddWithValue("@taraz", True)
            cmd.Parameters.AddWithValue("@sabt_m", False)
            cmd.Parameters.AddWithValue("@sabt_g", False)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd.ExecuteNonQuery()

            ' Sets Atf to n on the header just inserted, found by code_s, salmali and the five
            ' set_data codes, so a new voucher's Atf equals its code_s. All values are
            ' concatenated into the SQL as quoted strings.
            objDbfunctions.FunQry("update sanad1 set Atf='" & n & "'  where code_s='" & n & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' A fresh voucher has no lines yet, so numbering starts at 1.
            cod_s = n
            rec = 1


        End If
        ' Walks every grid row; only rows whose cell 6 is True produce lines. rec carries on from
        ' one row to the next, never reset.
        For i = 0 To Form_Kh_Vosol1.DataGridView1.Rows.Count - 1
            Dim s1 As String


            ' The DBNull test comes first because comparing DBNull with True under late binding
            ' raises an exception instead of yielding False.
            If Not IsDBNull(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(6).Value) Then
                If Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(6).Value = True Then
                    ' Lines for cashing a cheque, in this order: a debit on the cells 12–16
                    ' account, one credit per matching daryaft_daramad row, a debit on the cell 8
                    ' account, and a credit on the cell 10 account. With N daramad rows that is N
                    ' + 3 lines.
                    If Form_Kh_Vosol1.vosol Then


                        s1 = ""
                        ' Description shared by every line of this row. With t1 "15" and cell 2
                        ' "778" it is the fixed prefix followed by "15 - 778", with no space after
                        ' the prefix. If t4 holds "x", " - x" is appended.
                        s1 = "وصول کردن چک" + Trim(Form_Kh_Vosol1.t1.Text) + " - " & Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString())
                        If Trim(Form_Kh_Vosol1.t4.Text) <> "" Then
                            s1 = s1 + " - " + Trim(Form_Kh_Vosol1.t4.Text)
                        End If


                        ' First line: debits the cheque amount from cell 1 to the account built
                        ' from cells 12–16.
                        Dim cmd2 As New SqlClient.SqlCommand
                        cmd2.Connection = ClsFunction.setcon


                        cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd2.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmd2.Parameters.AddWithValue("@code_s", cod_s)
                        cmd2.Parameters.AddWithValue("@r", rec)


                        ' Form_tarif_hasab.code_hasab turns the five numeric codes into the
                        ' account code, which is trimmed. The same value is used for code_h_m
                        ' below, so this line has no sub-ledger suffix, and code_mh is 0.
                        cmd2.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(12).Value.ToString()), Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(13).Value.ToString()), Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(14).Value.ToString()), Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(15).Value.ToString()), Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(16).Value.ToString()))))
                        cmd2.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(12).Value.ToString()))
                        cmd2.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(13).Value.ToString()))
                        cmd2.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(14).Value.ToString()))
                        cmd2.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(15).Value.ToString()))
                        cmd2.Parameters.AddWithValue("@code_mh", 0)


                        cmd2.Parameters.AddWithValue("@sharh_articl", s1)
                        ' Val stops at the first character it cannot read, so the amount text must
                        ' be plain digits: "1,000" yields 1.
                        cmd2.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                        cmd2.Parameters.AddWithValue("@mab_bas", 0)
                        cmd2.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(12).Value.ToString()), Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(13).Value.ToString()), Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(14).Value.ToString()), Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(15).Value.ToString()), Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(16).Value.ToString()))))


                        ' Every line of the row carries cell 2 as sh_fish, the same value that
                        ' appears in the description.
                        cmd2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))

                        cmd2.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd2.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd2.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        ' code_t2 is cell 16, the fifth code passed to code_hasab above.
                        cmd2.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(16).Value.ToString()))
                        cmd2.Parameters.AddWithValue("@code_goroh", 0)
                        cmd2.Parameters.AddWithValue("@code_zirgoroh", 0)
                        ' sh_atf is the number at the start of t1 for every line in this run: "15"
                        ' gives 15 and non-numeric text gives 0.
                        cmd2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        cmd2.Parameters.AddWithValue("@noe_atf", "وصول چک")


                        cmd2.ExecuteNonQuery()
                        ' Raised after each insert so the next line gets the next r.
                        rec = rec + 1


                        Dim tb1 As New DataTable
                        Dim tb2 As New DataTable
                        ' Finds the daryaft_daramad rows whose id is the grid row's cell 31.
                        ' Columns 0–4 are read by position as the five account codes and column 5
                        ' as the amount; code_gv_daramad and code_zv_daramad are read by name.
                        ' Each row found gives one credit line; none gives none.
                        tb2 = objDbfunctions.FunQry("SELECT        code_g_daramad,code_k_daramad,code_m_daramad,code_t_daramad,code_t2_daramad,mablag_chek,code_gv_daramad,code_zv_daramad  FROM  daryaft_daramad   where salmali='" & set_data.id_salmali.ToString() & "' and id=" & Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(31).Value.ToString()) & " ", ClsFunction.DataType.DataTable)
                        If tb2.Rows.Count > 0 Then
                            For k As Integer = 0 To tb2.Rows.Count - 1
                                Dim cmd1 As New SqlClient.SqlCommand
                                cmd1.Connection = ClsFunction.setcon
                                cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                cmd1.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                                cmd1.Parameters.AddWithValue("@code_s", cod_s)
                                cmd1.Parameters.AddWithValue("@r", rec)
                                ' The account code comes straight from the code_hasab table for
                                ' the five codes and this salmali. A matching row must exist,
                                ' because Rows(0) on an empty result raises an exception.
                                tb1 = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & Val(tb2.Rows(k)(0).ToString()) & " and code_k=" & Val(tb2.Rows(k)(1).ToString()) & " and code_m=" & Val(tb2.Rows(k)(2).ToString()) & " and code_t=" & Val(tb2.Rows(k)(3).ToString()) & " and  code_t2=" & Val(tb2.Rows(k)(4).ToString()) & " and salmali='" & set_data.id_salmali.ToString() & "' ", ClsFunction.DataType.DataTable)
                                cmd1.Parameters.AddWithValue("@code_h", Trim(tb1.Rows(0).Item(0).ToString))
                                cmd1.Parameters.AddWithValue("@code_g", Val(tb2.Rows(k)(0).ToString()))
                                cmd1.Parameters.AddWithValue("@code_k", Val(tb2.Rows(k)(1).ToString()))
                                cmd1.Parameters.AddWithValue("@code_m", Val(tb2.Rows(k)(2).ToString()))
                                cmd1.Parameters.AddWithValue("@code_t", Val(tb2.Rows(k)(3).ToString()))

                                ' A zero code_gv_daramad means no sub-ledger, so code_mh is 0.
                                ' Otherwise code_mh is the two group codes joined as text: "3" and
                                ' "12" give "312".
                                If Val(tb2.Rows(k).Item("code_gv_daramad").ToString) = 0 Then
                                    cmd1.Parameters.AddWithValue("@code_mh", 0)

                                Else
                                    cmd1.Parameters.AddWithValue("@code_mh", Trim(tb2.Rows(k).Item("code_gv_daramad").ToString) + Trim(tb2.Rows(k).Item("code_zv_daramad").ToString))
                                End If
                                cmd1.Parameters.AddWithValue("@sharh_articl", s1)
                                cmd1.Parameters.AddWithValue("@mab_bad", 0)
                                ' The credit amount is that daramad row's mablag_chek, not the
                                ' grid amount.
                                cmd1.Parameters.AddWithValue("@mab_bas", Val(tb2.Rows(k)(5).ToString()))
                                If Val(tb2.Rows(k).Item("code_gv_daramad").ToString) = 0 Then
                                    cmd1.Parameters.AddWithValue("@code_h_m", Trim(tb1.Rows(0).Item(0).ToString))
                                Else


                                    ' With a group present, code_h_m is the account code with both
                                    ' group codes appended as text: "5101", "3" and "12" give
                                    ' "5101312".
                                    cmd1.Parameters.AddWithValue("@code_h_m", (Trim(tb1.Rows(0).Item(0).ToString)) + Trim(tb2.Rows(k).Item("code_gv_daramad").ToString) + Trim(tb2.Rows(k).Item("code_zv_daramad").ToString))

                                End If


                                cmd1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))

                                cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                                cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                                cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                                cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                                cmd1.Parameters.AddWithValue("@code_t2", Val(tb2.Rows(k)(4).ToString()))
                                ' The same group codes, here converted to numbers with Val, fill
                                ' code_goroh and code_zirgoroh.
                                cmd1.Parameters.AddWithValue("@code_goroh", Val(tb2.Rows(k).Item("code_gv_daramad").ToString))
                                cmd1.Parameters.AddWithValue("@code_zirgoroh", Val(tb2.Rows(k).Item("code_zv_daramad").ToString))
                                cmd1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                                cmd1.Parameters.AddWithValue("@noe_atf", "وصول چک")

                                cmd1.ExecuteNonQuery()
                                rec = rec + 1

                            Next

                        End If


                        ' Debits the grid amount to the account whose code is in cell 8. The
                        ' matching group, sub-ledger and extra codes come from cells 17–20, cell 9
                        ' and cells 21–23. The second and third branches repeat this line.
                        Dim cmd1_ As New SqlClient.SqlCommand
                        cmd1_.Connection = ClsFunction.setcon
                        cmd1_.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"


                        cmd1_.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmd1_.Parameters.AddWithValue("@code_s", cod_s)
                        cmd1_.Parameters.AddWithValue("@r", rec)


                        cmd1_.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(8).Value.ToString()))
                        cmd1_.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(17).Value.ToString()))
                        cmd1_.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(18).Value.ToString()))
                        cmd1_.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(19).Value.ToString()))
                        cmd1_.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(20).Value.ToString()))
                        cmd1_.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()))

                        cmd1_.Parameters.AddWithValue("@sharh_articl", s1)
                        cmd1_.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                        cmd1_.Parameters.AddWithValue("@mab_bas", 0)


                        ' code_h_m gets cell 9 appended only when its value is positive: "1102"
                        ' and "7" give "11027". A 0 or blank cell 9 leaves "1102".
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()) > 0 Then
                            cmd1_.Parameters.AddWithValue("@code_h_m", Trim((Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(8).Value.ToString())) + (Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()))))
                        Else
                            cmd1_.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(8).Value.ToString())))
                        End If

                        cmd1_.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))

                        cmd1_.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd1_.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd1_.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd1_.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd1_.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd1_.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(21).Value.ToString()))
                        cmd1_.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(22).Value.ToString()))
                        cmd1_.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(23).Value.ToString()))
                        cmd1_.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        cmd1_.Parameters.AddWithValue("@noe_atf", "وصول چک")

                        cmd1_.ExecuteNonQuery()
                        rec = rec + 1




                        ' Credits the grid amount to the account in cell 10, with codes from cells
                        ' 24–27, sub-ledger cell 11 and cells 28–30. Every branch pairs this cell
                        ' 10 side with the cell 8 side above.
                        Dim cmd0 As New SqlClient.SqlCommand


                        cmd0.Connection = ClsFunction.setcon


                        cmd0.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                        cmd0.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmd0.Parameters.AddWithValue("@code_s", cod_s)
                        cmd0.Parameters.AddWithValue("@r", rec)


                        cmd0.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(10).Value.ToString()))
                        cmd0.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(24).Value.ToString()))
                        cmd0.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(25).Value.ToString()))
                        cmd0.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(26).Value.ToString()))
                        cmd0.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(27).Value.ToString()))
                        cmd0.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()))

                        cmd0.Parameters.AddWithValue("@sharh_articl", s1)
                        cmd0.Parameters.AddWithValue("@mab_bad", 0)
                        cmd0.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                        ' Same suffix rule as above, applied to cell 11.
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()) > 0 Then
                            cmd0.Parameters.AddWithValue("@code_h_m", Trim((Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(10).Value.ToString())) + (Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()))))
                        Else
                            cmd0.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(10).Value.ToString())))
                        End If

                        cmd0.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))

                        cmd0.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd0.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd0.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd0.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd0.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd0.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(28).Value.ToString()))
                        cmd0.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(29).Value.ToString()))
                        cmd0.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(30).Value.ToString()))

                        cmd0.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        cmd0.Parameters.AddWithValue("@noe_atf", "وصول چک")
                        cmd0.ExecuteNonQuery()
                        rec = rec + 1



                    End If
                    ' Second branch, for rows where vosol is False and r3 is unchecked. It writes
                    ' four lines, each for the cell 1 amount: a debit on the cell 8 account, a
                    ' credit on the cell 10 account, a debit on a first pish_farz account and a
                    ' credit on a second. For 500 that is debits 500 + 500 and credits 500 + 500.
                    If Not Form_Kh_Vosol1.vosol And Not Form_Kh_Vosol1.r3.Checked Then
                        Dim s2 As String


                        s2 = ""
                        ' Built like the cashing description, with its own fixed prefix; the t1,
                        ' cell 2 and optional t4 parts are joined the same way.
                        s2 = "برگشت چک" + Trim(Form_Kh_Vosol1.t1.Text) + " - " & Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString())
                        If Trim(Form_Kh_Vosol1.t4.Text) <> "" Then
                            s2 = s2 + " - " + Trim(Form_Kh_Vosol1.t4.Text)
                        End If


                        ' Same accounts and cells as the cell 8 debit of the cashing branch; only
                        ' the description differs.
                        Dim cmd3 As New SqlClient.SqlCommand


                        cmd3.Connection = ClsFunction.setcon

                        cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd3.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmd3.Parameters.AddWithValue("@code_s", cod_s)
                        cmd3.Parameters.AddWithValue("@r", rec)
                        cmd3.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(8).Value.ToString()))
                        cmd3.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(17).Value.ToString()))
                        cmd3.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(18).Value.ToString()))
                        cmd3.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(19).Value.ToString()))
                        cmd3.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(20).Value.ToString()))
                        cmd3.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()))

                        cmd3.Parameters.AddWithValue("@sharh_articl", s2)
                        cmd3.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                        cmd3.Parameters.AddWithValue("@mab_bas", 0)

                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()) > 0 Then
                            cmd3.Parameters.AddWithValue("@code_h_m", Trim((Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(8).Value.ToString())) + (Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()))))
                        Else
                            cmd3.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(8).Value.ToString())))
                        End If

                        cmd3.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))


                        cmd3.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd3.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd3.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd3.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd3.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd3.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(21).Value.ToString()))
                        cmd3.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(22).Value.ToString()))
                        cmd3.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(23).Value.ToString()))

                        cmd3.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        ' noe_atf is the same fixed text in every branch, so it does not tell the
                        ' branches apart; the description does.
                        cmd3.Parameters.AddWithValue("@noe_atf", "وصول چک")

                        cmd3.ExecuteNonQuery()
                        rec = rec + 1


                        ' Mirrors the cell 10 credit of the cashing branch, with s2 as
                        ' description.
                        Dim cmd0_ As New SqlClient.SqlCommand


                        cmd0_.Connection = ClsFunction.setcon

                        cmd0_.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd0_.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmd0_.Parameters.AddWithValue("@code_s", cod_s)
                        cmd0_.Parameters.AddWithValue("@r", rec)
                        cmd0_.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(10).Value.ToString()))
                        cmd0_.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(24).Value.ToString()))
                        cmd0_.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(25).Value.ToString()))
                        cmd0_.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(26).Value.ToString()))
                        cmd0_.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(27).Value.ToString()))
                        cmd0_.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()))

                        cmd0_.Parameters.AddWithValue("@sharh_articl", s2)
                        cmd0_.Parameters.AddWithValue("@mab_bad", 0)
                        cmd0_.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))

                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()) > 0 Then
                            cmd0_.Parameters.AddWithValue("@code_h_m", Trim((Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(10).Value.ToString())) + (Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()))))
                        Else
                            cmd0_.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(10).Value.ToString())))
                        End If

                        cmd0_.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))

                        cmd0_.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd0_.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd0_.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd0_.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd0_.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd0_.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(28).Value.ToString()))
                        cmd0_.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(29).Value.ToString()))
                        cmd0_.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(30).Value.ToString()))

                        cmd0_.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        cmd0_.Parameters.AddWithValue("@noe_atf", "وصول چک")
                        cmd0_.ExecuteNonQuery()
                        rec = rec + 1

                        Dim tbbp As New DataTable

                        ' The first default account is looked up in pish_farz by a fixed name,
                        ' which passes through ClsFunction.toPersianSQL first. The query has no
                        ' salmali filter, and the first row returned is used. At least one row
                        ' must come back, or Rows(0) below raises an exception.
                        tbbp = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where " & ClsFunction.toPersianSQL("name_h=N'طرف اسناد دريافتني نزد بانکها' "), ClsFunction.DataType.DataTable)

                        ' Debits the grid amount to that default account. It carries the credit
                        ' side's details: sub-ledger cell 11 and groups from cells 29 and 30.
                        Dim cmdbpa As New SqlClient.SqlCommand

                        cmdbpa.Connection = ClsFunction.setcon

                        cmdbpa.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                        cmdbpa.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmdbpa.Parameters.AddWithValue("@code_s", cod_s)
                        cmdbpa.Parameters.AddWithValue("@r", rec)
                        ' Form_tarif_hasab.code_hasab builds the account code from the five
                        ' pish_farz columns. The same call is repeated for code_h_m below.
                        cmdbpa.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(tbbp.Rows(0).Item(0).ToString), Val(tbbp.Rows(0).Item(1).ToString), Val(tbbp.Rows(0).Item(2).ToString), Val(tbbp.Rows(0).Item(3).ToString), Val(tbbp.Rows(0).Item(4).ToString))))
                        cmdbpa.Parameters.AddWithValue("@code_g", Val(tbbp.Rows(0).Item(0).ToString))
                        cmdbpa.Parameters.AddWithValue("@code_k", Val(tbbp.Rows(0).Item(1).ToString))
                        cmdbpa.Parameters.AddWithValue("@code_m", Val(tbbp.Rows(0).Item(2).ToString))
                        cmdbpa.Parameters.AddWithValue("@code_t", Val(tbbp.Rows(0).Item(3).ToString))
                        cmdbpa.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()))

                        cmdbpa.Parameters.AddWithValue("@sharh_articl", s2)
                        cmdbpa.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                        cmdbpa.Parameters.AddWithValue("@mab_bas", 0)
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()) > 0 Then

                            ' Appends cell 11 only when it is positive, the same rule used for the
                            ' grid accounts.
                            cmdbpa.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbbp.Rows(0).Item(0).ToString), Val(tbbp.Rows(0).Item(1).ToString), Val(tbbp.Rows(0).Item(2).ToString), Val(tbbp.Rows(0).Item(3).ToString), Val(tbbp.Rows(0).Item(4).ToString))) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()))
                        Else
                            cmdbpa.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbbp.Rows(0).Item(0).ToString), Val(tbbp.Rows(0).Item(1).ToString), Val(tbbp.Rows(0).Item(2).ToString), Val(tbbp.Rows(0).Item(3).ToString), Val(tbbp.Rows(0).Item(4).ToString))))

                        End If


                        cmdbpa.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))

                        cmdbpa.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmdbpa.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmdbpa.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmdbpa.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmdbpa.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmdbpa.Parameters.AddWithValue("@code_t2", Val(tbbp.Rows(0).Item(4).ToString))
                        ' These two values go in as the cell text, not through Val, so their
                        ' parameters are string-typed here, unlike the numeric ones in the other
                        ' lines.
                        cmdbpa.Parameters.AddWithValue("@code_goroh", Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(29).Value.ToString())
                        cmdbpa.Parameters.AddWithValue("@code_zirgoroh", Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(30).Value.ToString())
                        cmdbpa.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        cmdbpa.Parameters.AddWithValue("@noe_atf", "وصول چک")
                        cmdbpa.ExecuteNonQuery()
                        rec = rec + 1

                        ' tbbp is reused for the second default account, looked up by another
                        ' fixed name under the same rules.
                        tbbp = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where " & ClsFunction.toPersianSQL("name_h=N'اسناد دريافتني نزد بانکها' "), ClsFunction.DataType.DataTable)

                        ' Credits the grid amount to the second default account. It carries the
                        ' debit side's details: sub-ledger cell 9 and groups from cells 22 and 23,
                        ' crossing over from the line before.
                        Dim cmdap As New SqlClient.SqlCommand

                        cmdap.Connection = ClsFunction.setcon

                        cmdap.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmdap.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmdap.Parameters.AddWithValue("@code_s", cod_s)
                        cmdap.Parameters.AddWithValue("@r", rec)
                        cmdap.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(tbbp.Rows(0).Item(0).ToString), Val(tbbp.Rows(0).Item(1).ToString), Val(tbbp.Rows(0).Item(2).ToString), Val(tbbp.Rows(0).Item(3).ToString), Val(tbbp.Rows(0).Item(4).ToString))))
                        cmdap.Parameters.AddWithValue("@code_g", Val(tbbp.Rows(0).Item(0).ToString))
                        cmdap.Parameters.AddWithValue("@code_k", Val(tbbp.Rows(0).Item(1).ToString))
                        cmdap.Parameters.AddWithValue("@code_m", Val(tbbp.Rows(0).Item(2).ToString))
                        cmdap.Parameters.AddWithValue("@code_t", Val(tbbp.Rows(0).Item(3).ToString))
                        cmdap.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()))

                        cmdap.Parameters.AddWithValue("@sharh_articl", s2)
                        cmdap.Parameters.AddWithValue("@mab_bad", 0)
                        cmdap.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                        ' Appends cell 9 only when it is positive.
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()) > 0 Then

                            cmdap.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbbp.Rows(0).Item(0).ToString), Val(tbbp.Rows(0).Item(1).ToString), Val(tbbp.Rows(0).Item(2).ToString), Val(tbbp.Rows(0).Item(3).ToString), Val(tbbp.Rows(0).Item(4).ToString))) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()))
                        Else
                            cmdap.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbbp.Rows(0).Item(0).ToString), Val(tbbp.Rows(0).Item(1).ToString), Val(tbbp.Rows(0).Item(2).ToString), Val(tbbp.Rows(0).Item(3).ToString), Val(tbbp.Rows(0).Item(4).ToString))))

                        End If


                        cmdap.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))

                        cmdap.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmdap.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmdap.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmdap.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmdap.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmdap.Parameters.AddWithValue("@code_t2", Val(tbbp.Rows(0).Item(4).ToString))
                        cmdap.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(22).Value.ToString()))
                        cmdap.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(23).Value.ToString()))
                        cmdap.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        cmdap.Parameters.AddWithValue("@noe_atf", "وصول چک")
                        cmdap.ExecuteNonQuery()
                        rec = rec + 1
                    End If
                    ' Third branch, taken whenever r3 is checked. It does not test vosol, so a row
                    ' with vosol True and r3 checked gets both the cashing lines and these,
                    ' numbered one after another. The four lines match the second branch except
                    ' for the description s3.
                    If Form_Kh_Vosol1.r3.Checked Then
                        Dim s3 As String


                        s3 = ""
                        ' Same construction as the other descriptions, with a third fixed prefix.
                        s3 = "برگشت به صندوق" + Trim(Form_Kh_Vosol1.t1.Text) + " - " & Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString())
                        If Trim(Form_Kh_Vosol1.t4.Text) <> "" Then
                            s3 = s3 + " - " + Trim(Form_Kh_Vosol1.t4.Text)
                        End If


                        ' Debit on the cell 8 account, as in the second branch.
                        Dim cmd4 As New SqlClient.SqlCommand


                        cmd4.Connection = ClsFunction.setcon

                        cmd4.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd4.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmd4.Parameters.AddWithValue("@code_s", cod_s)
                        cmd4.Parameters.AddWithValue("@r", rec)
                        cmd4.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(8).Value.ToString()))
                        cmd4.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(17).Value.ToString()))
                        cmd4.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(18).Value.ToString()))
                        cmd4.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(19).Value.ToString()))
                        cmd4.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(20).Value.ToString()))
                        cmd4.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()))

                        cmd4.Parameters.AddWithValue("@sharh_articl", s3)
                        cmd4.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                        cmd4.Parameters.AddWithValue("@mab_bas", 0)
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()) > 0 Then
                            cmd4.Parameters.AddWithValue("@code_h_m", Trim((Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(8).Value.ToString())) + (Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()))))
                        Else
                            cmd4.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(8).Value.ToString())))
                        End If

                        cmd4.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))


                        cmd4.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd4.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd4.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd4.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd4.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd4.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(21).Value.ToString()))
                        cmd4.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(22).Value.ToString()))
                        cmd4.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(23).Value.ToString()))

                        cmd4.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        cmd4.Parameters.AddWithValue("@noe_atf", "وصول چک")

                        cmd4.ExecuteNonQuery()
                        rec = rec + 1


                        ' Credit on the cell 10 account, as in the second branch.
                        Dim cmd5__ As New SqlClient.SqlCommand


                        cmd5__.Connection = ClsFunction.setcon

                        cmd5__.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd5__.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmd5__.Parameters.AddWithValue("@code_s", cod_s)
                        cmd5__.Parameters.AddWithValue("@r", rec)
                        cmd5__.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(10).Value.ToString()))
                        cmd5__.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(24).Value.ToString()))
                        cmd5__.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(25).Value.ToString()))
                        cmd5__.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(26).Value.ToString()))
                        cmd5__.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(27).Value.ToString()))
                        cmd5__.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()))

                        cmd5__.Parameters.AddWithValue("@sharh_articl", s3)
                        cmd5__.Parameters.AddWithValue("@mab_bad", 0)
                        cmd5__.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))

                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()) > 0 Then
                            cmd5__.Parameters.AddWithValue("@code_h_m", Trim((Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(10).Value.ToString())) + (Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()))))
                        Else
                            cmd5__.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(10).Value.ToString())))
                        End If

                        cmd5__.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))

                        cmd5__.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd5__.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd5__.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd5__.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd5__.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd5__.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(28).Value.ToString()))
                        cmd5__.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(29).Value.ToString()))
                        cmd5__.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(30).Value.ToString()))
                        cmd5__.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        cmd5__.Parameters.AddWithValue("@noe_atf", "وصول چک")
                        cmd5__.ExecuteNonQuery()
                        rec = rec + 1

                        Dim ns1 As New DataTable

                        ' Same lookup, by the same first name, as in the second branch.
                        ns1 = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where " & ClsFunction.toPersianSQL("name_h=N'طرف اسناد دريافتني نزد بانکها' "), ClsFunction.DataType.DataTable)
                        ' Debits the grid amount to the first default account, with sub-ledger
                        ' cell 11 and groups from cells 29 and 30 passed as text.
                        Dim cmd22ap As New SqlClient.SqlCommand

                        cmd22ap.Connection = ClsFunction.setcon

                        cmd22ap.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd22ap.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmd22ap.Parameters.AddWithValue("@code_s", cod_s)
                        cmd22ap.Parameters.AddWithValue("@r", rec)
                        cmd22ap.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(ns1.Rows(0).Item(0).ToString), Val(ns1.Rows(0).Item(1).ToString), Val(ns1.Rows(0).Item(2).ToString), Val(ns1.Rows(0).Item(3).ToString), Val(ns1.Rows(0).Item(4).ToString))))
                        cmd22ap.Parameters.AddWithValue("@code_g", Val(ns1.Rows(0).Item(0).ToString))
                        cmd22ap.Parameters.AddWithValue("@code_k", Val(ns1.Rows(0).Item(1).ToString))
                        cmd22ap.Parameters.AddWithValue("@code_m", Val(ns1.Rows(0).Item(2).ToString))
                        cmd22ap.Parameters.AddWithValue("@code_t", Val(ns1.Rows(0).Item(3).ToString))
                        cmd22ap.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()))

                        cmd22ap.Parameters.AddWithValue("@sharh_articl", s3)
                        cmd22ap.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                        cmd22ap.Parameters.AddWithValue("@mab_bas", 0)
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()) > 0 Then

                            cmd22ap.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(ns1.Rows(0).Item(0).ToString), Val(ns1.Rows(0).Item(1).ToString), Val(ns1.Rows(0).Item(2).ToString), Val(ns1.Rows(0).Item(3).ToString), Val(ns1.Rows(0).Item(4).ToString))) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(11).Value.ToString()))
                        Else
                            cmd22ap.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(ns1.Rows(0).Item(0).ToString), Val(ns1.Rows(0).Item(1).ToString), Val(ns1.Rows(0).Item(2).ToString), Val(ns1.Rows(0).Item(3).ToString), Val(ns1.Rows(0).Item(4).ToString))))

                        End If


                        cmd22ap.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))

                        cmd22ap.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd22ap.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd22ap.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd22ap.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd22ap.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd22ap.Parameters.AddWithValue("@code_t2", Val(ns1.Rows(0).Item(4).ToString))
                        cmd22ap.Parameters.AddWithValue("@code_goroh", Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(29).Value.ToString())
                        cmd22ap.Parameters.AddWithValue("@code_zirgoroh", Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(30).Value.ToString())
                        cmd22ap.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        cmd22ap.Parameters.AddWithValue("@noe_atf", "وصول چک")
                        cmd22ap.ExecuteNonQuery()
                        rec = rec + 1

                        ' ns1 is reloaded with the second default account.
                        ns1 = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where " & ClsFunction.toPersianSQL("name_h=N'اسناد دريافتني نزد بانکها' "), ClsFunction.DataType.DataTable)
                        ' Credits the grid amount to the second default account, with sub-ledger
                        ' cell 9 and groups from cells 22 and 23.
                        Dim cmajjp As New SqlClient.SqlCommand

                        cmajjp.Connection = ClsFunction.setcon

                        cmajjp.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmajjp.Parameters.AddWithValue("@salmali", (set_data.id_salmali.ToString()))
                        cmajjp.Parameters.AddWithValue("@code_s", cod_s)
                        cmajjp.Parameters.AddWithValue("@r", rec)
                        cmajjp.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(ns1.Rows(0).Item(0).ToString), Val(ns1.Rows(0).Item(1).ToString), Val(ns1.Rows(0).Item(2).ToString), Val(ns1.Rows(0).Item(3).ToString), Val(ns1.Rows(0).Item(4).ToString))))
                        cmajjp.Parameters.AddWithValue("@code_g", Val(ns1.Rows(0).Item(0).ToString))
                        cmajjp.Parameters.AddWithValue("@code_k", Val(ns1.Rows(0).Item(1).ToString))
                        cmajjp.Parameters.AddWithValue("@code_m", Val(ns1.Rows(0).Item(2).ToString))
                        cmajjp.Parameters.AddWithValue("@code_t", Val(ns1.Rows(0).Item(3).ToString))
                        cmajjp.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()))

                        cmajjp.Parameters.AddWithValue("@sharh_articl", s3)
                        cmajjp.Parameters.AddWithValue("@mab_bad", 0)
                        cmajjp.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()) > 0 Then

                            cmajjp.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(ns1.Rows(0).Item(0).ToString), Val(ns1.Rows(0).Item(1).ToString), Val(ns1.Rows(0).Item(2).ToString), Val(ns1.Rows(0).Item(3).ToString), Val(ns1.Rows(0).Item(4).ToString))) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(9).Value.ToString()))
                        Else
                            cmajjp.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(ns1.Rows(0).Item(0).ToString), Val(ns1.Rows(0).Item(1).ToString), Val(ns1.Rows(0).Item(2).ToString), Val(ns1.Rows(0).Item(3).ToString), Val(ns1.Rows(0).Item(4).ToString))))

                        End If


                        cmajjp.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(2).Value.ToString()))

                        cmajjp.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmajjp.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmajjp.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmajjp.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmajjp.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmajjp.Parameters.AddWithValue("@code_t2", Val(ns1.Rows(0).Item(4).ToString))
                        cmajjp.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(22).Value.ToString()))
                        cmajjp.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(i).Cells(23).Value.ToString()))
                        cmajjp.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        cmajjp.Parameters.AddWithValue("@noe_atf", "وصول چک")
                        cmajjp.ExecuteNonQuery()
                        ' After this, rec points at the free number for the next ticked row.
                        rec = rec + 1

                    End If

                End If

            End If


        Next
        ' Runs even when no row was ticked; on the new-voucher path that leaves a header with no
        ' lines.
        Dim cmd6 As New SqlClient.SqlCommand
        cmd6.Connection = ClsFunction.setcon
        ' Stamps the voucher code on the vosol_bargashti1 row whose code equals the trimmed t1
        ' text. That is the same number each line received as sh_atf.
        cmd6.CommandText = " update vosol_bargashti1 set code_s=@code_s where code=@code and salmali='" & set_data.id_salmali.ToString() & "'"
        cmd6.CommandType = CommandType.Text
        cmd6.Parameters.AddWithValue("@code_s", cod_s)
        cmd6.Parameters.AddWithValue("@code", Trim(Form_Kh_Vosol1.t1.Text))
        cmd6.ExecuteNonQuery()


        ' Shows the voucher code in t3 and sets c1 to index 1 before the form reloads through
        ' db_show.
        Form_Kh_Vosol1.t3.Text = cod_s
        Form_Kh_Vosol1.c1.SelectedIndex = 1
        Form_Kh_Vosol1.db_show()

        ds = Nothing

        ' The only place flg becomes True, so True means every step above ran without an early
        ' exit.
        flg = True
' Target of both date-check exits, which arrive with flg still False.
ed:
        Return flg

    End Function
End Class
