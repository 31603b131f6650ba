' Turns the ticked rows of the receipt grid on Form_Kh_AsnadDarjaryanVosol1 into lines in sanad2.
' The lines go under either a newly numbered sanad1 header or an existing one taken from
' DataGridView2, and the matching daryaft1kh receipt is then stamped with that voucher number.
' Every query is narrowed by id_salmali and the five scope codes code_a, code_sh, code_b, code_da
' and code_dy, which are class-level values. The date checks, number lookups and test_sand all run
' before BeginTransaction, so a refusal writes nothing. Option Compare Text makes the string
' comparisons below, including the date tests, use text comparison instead of binary comparison.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_sabt_sanada
    Inherits Form

    ''' <summary>
    ''' Posts the ticked cheques of Form_Kh_AsnadDarjaryanVosol1 to a voucher and returns True only
    ''' when every step ran. A new voucher is made when sabt_new is True; otherwise lines are added
    ''' to the voucher selected in DataGridView2. The header, lines and receipt stamp are written in
    ''' one transaction; a step that throws rolls back those already written and passes on.
    ''' </summary>
    Private Function sabt_Form_Kh_Form_Kh_AsnadDarjaryanvosol() As Boolean
        ' Number of the voucher the lines go to: the new header's number, or the one read from
        ' DataGridView2's current row. It is also the value written to daryaft1kh.sanad and shown
        ' in t4.
        Dim code_s As Integer

        ' Next line number (r) inside the voucher. It starts one past the existing maximum, or at
        ' 1 for a new voucher, and grows by four for each ticked cheque.
        Dim radif As Integer
        ' Candidate number for a new voucher: one more than the largest code_s already in the
        ' scope.
        Dim ty11 As Integer
        Dim rst, rst2, rst3, rst4 As SqlCommand
        Dim sharh_articl, shrfish As String
        Dim adaptor As SqlDataAdapter
        Dim ds As DataSet
        ' Stays Nothing until a transaction is begun, which lets the Catch tell whether there is
        ' anything to roll back.
        Dim tr As SqlTransaction = Nothing
        ' Sets the result to False first, so every early Exit Function, including the validation
        ' refusals, reports failure to the caller.
        Sabt_Form_Kh_Form_Kh_AsnadDarjaryanvosol = False
        adaptor = New SqlDataAdapter
        ds = New DataSet
        adaptor.SelectCommand = New SqlCommand
        ' One select command serves several Fill calls in turn, and only its CommandText changes
        ' between them. The scope parameters added here are therefore shared by all of those
        ' queries.
        adaptor.SelectCommand.Connection = ClsFunction.setcon()
        ' If(x, "") turns an unset scope code into an empty string, so the filter compares against
        ' '' rather than sending no value for the parameter.
        adaptor.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        adaptor.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        adaptor.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        adaptor.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        adaptor.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        adaptor.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        code_s = 0
        radif = 0
        ' Adding to an existing voucher: the voucher is the current row of DataGridView2, and the
        ' function returns False at once when that grid has no rows.
        If sabt_new = False Then
            If DataGridView2.Rows.Count < 1 Then
                Exit Function
            End If

            ' @code_s is added only on this path; the new-voucher queries further down do not
            ' reference it.
            adaptor.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            adaptor.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            adaptor.SelectCommand.CommandType = CommandType.Text
            adaptor.Fill(ds, "sanad2")
            adaptor.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

            adaptor.SelectCommand.CommandType = CommandType.Text
            adaptor.Fill(ds, "sanad1")
            ' The added lines must carry the voucher's own date, so the stored date_s and the
            ' form's date are compared as trimmed text. A mismatch shows a message, refreshes
            ' through dg_show and returns False before any write. A missing sanad1 row makes
            ' Rows(0) throw here, before the Try, while no transaction is open.
            If Trim(ds.Tables("sanad1").Rows(0).Item(0)) <> Trim(Form_Kh_AsnadDarjaryanVosol1.TextBoxX2.Text) Then
                Call ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            code_s = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            ' MAX(r) always returns one row. For a voucher whose lines run up to 12, radif starts
            ' at 13. For a voucher with no lines the NULL becomes an empty string, Val gives 0,
            ' and radif starts at 1.
            radif = Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1
        End If

        Try
        If sabt_new = True Then

            adaptor.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

            adaptor.SelectCommand.CommandType = CommandType.Text
            adaptor.Fill(ds, "sanad")

            ' The form's date is compared with the latest stored date as text, so the order holds
            ' only for fixed-width, zero-padded date strings. With no vouchers in the scope, MAX
            ' is NULL and its text is empty; no non-empty date sorts below that, so the check
            ' passes. The whole test is skipped when Form_sanad_ha1a.TestControlDate is False.
            If Form_Kh_AsnadDarjaryanVosol1.TextBoxX2.Text < ds.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate = True Then
                Call ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            adaptor.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            adaptor.SelectCommand.CommandType = CommandType.Text
            adaptor.Fill(ds, "sanad11")
            ' MAX returns a single row even when the scope has no vouchers. The NULL then becomes
            ' an empty string, Val yields 0, and the first voucher gets number 1. With a highest
            ' number of 57, the new voucher is 58.
            If ds.Tables("sanad11").Rows.Count > 0 Then
                ty11 = Val(ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                ty11 = 1
            End If

            ' Each command below takes its Connection from ClsFunction.setcon() and joins tr.
            ' SqlCommand requires that connection to be the one the transaction was begun on, so
            ' setcon must return that same open connection for these writes to run.
            tr = ClsFunction.setcon().BeginTransaction()
            rst = New SqlCommand

            rst.Connection = ClsFunction.setcon()
            rst.Transaction = tr
            rst.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

            rst.Parameters.AddWithValue("@salmali", id_salmali)
            rst.Parameters.AddWithValue("@code_s", ty11)

            rst.Parameters.AddWithValue("@date_s", Form_Kh_AsnadDarjaryanVosol1.TextBoxX2.Text)
            rst.Parameters.AddWithValue("@sharh", "")

            rst.Parameters.AddWithValue("@taraz", True)
            rst.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            rst.Parameters.AddWithValue("@sabt_g", False)
            rst.Parameters.AddWithValue("@code_a", code_a)
            rst.Parameters.AddWithValue("@code_sh", code_sh)
            rst.Parameters.AddWithValue("@code_b", code_b)
            rst.Parameters.AddWithValue("@code_da", code_da)
            rst.Parameters.AddWithValue("@code_dy", code_dy)
            rst.ExecuteNonQuery()
            rst = New SqlCommand

            rst.Connection = ClsFunction.setcon()
            rst.Transaction = tr
            ' Right after the insert, Atf of the new header is set to the voucher's own number.
            ' This runs in the same transaction, so a later failure undoes both the insert and
            ' this update.
            rst.CommandText = "update sanad1 set Atf=@Atf  where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            rst.CommandType = CommandType.Text
            rst.Parameters.AddWithValue("@Atf", CStr(ty11))
            rst.Parameters.AddWithValue("@code_s", CStr(ty11))
            rst.Parameters.AddWithValue("@salmali", CStr(id_salmali))
            rst.Parameters.AddWithValue("@code_a", If(code_a, ""))
            rst.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            rst.Parameters.AddWithValue("@code_b", If(code_b, ""))
            rst.Parameters.AddWithValue("@code_da", If(code_da, ""))
            rst.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            rst.ExecuteNonQuery()
            ' From here both paths share code_s and radif; a new voucher's lines start at 1.
            code_s = ty11
            radif = 1

        Else
            ' test_sand must approve the selected voucher number before a transaction opens. When
            ' it returns False, the function ends with False and nothing written.
            If test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "") = False Then Exit Function
            tr = ClsFunction.setcon().BeginTransaction()
        End If

        sharh_articl = ""
        sharh_articl = "در جریان وصول" + Trim(Form_Kh_AsnadDarjaryanVosol1.TextBoxX1.Text) + " - " + Trim(Form_Kh_AsnadDarjaryanVosol1.TextBoxX2.Text)
        If Form_Kh_AsnadDarjaryanVosol1.t3.Text <> "" Then sharh_articl = sharh_articl + " - " + Trim(Form_Kh_AsnadDarjaryanVosol1.t3.Text)
        shrfish = ""
        ' Each ticked row of DataGridView1 is one cheque and unticked rows are skipped. If none
        ' are ticked, only the receipt update below runs, which leaves a new voucher with a header
        ' and no lines.
        If Form_Kh_AsnadDarjaryanVosol1.DataGridView1.RowCount > 0 Then

            For i = 0 To Form_Kh_AsnadDarjaryanVosol1.DataGridView1.RowCount - 1
                If Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(0).Value = True Then
                    ' The description is the fixed prefix plus the receipt number from TextBoxX1
                    ' and column 5, then columns 13 and 4 when they are not blank. All four lines
                    ' of this cheque share it. For receipt 41, column 5 "A", a blank column 13 and
                    ' column 4 "778", the text after the prefix is "41 - A - 778".
                    shrfish = "در جریان وصول " + Trim(Form_Kh_AsnadDarjaryanVosol1.TextBoxX1.Text) + " - " + Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(5).Value.ToString)
                    If Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(13).Value.ToString) <> "" Then shrfish = shrfish + " - " + Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(13).Value.ToString)
                    If Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(4).Value.ToString) <> "" Then shrfish = shrfish + " - " + Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(4).Value.ToString)


                    ' First of four lines: the debit side. It puts the column 3 amount in mab_bad
                    ' on the account in column 11, with levels from columns 26 to 29, detail from
                    ' column 12 and groups from columns 30 to 32.
                    rst = New SqlCommand

                    rst.Connection = ClsFunction.setcon()
                    rst.Transaction = tr

                    rst.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                    rst.Parameters.AddWithValue("@salmali", id_salmali)
                    rst.Parameters.AddWithValue("@code_s", code_s)
                    rst.Parameters.AddWithValue("@r", radif)
                    rst.Parameters.AddWithValue("@code_h", Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(11).Value.ToString))

                    rst.Parameters.AddWithValue("@code_g", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(26).Value.ToString))
                    rst.Parameters.AddWithValue("@code_k", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(27).Value.ToString))
                    rst.Parameters.AddWithValue("@code_m", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(28).Value.ToString))
                    rst.Parameters.AddWithValue("@code_t", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(29).Value.ToString))
                    rst.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(12).Value.ToString))
                    rst.Parameters.AddWithValue("@sharh_articl", shrfish)
                    ' Val reads the leading number of the cell text and gives 0 for blank or
                    ' non-numeric text, so a blank amount posts a zero line rather than failing.
                    ' Text such as "1,250" posts as 1, because the comma ends the number.
                    rst.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(3).Value.ToString))
                    rst.Parameters.AddWithValue("@mab_bas", 0)

                    ' The detail code from column 12 is appended to the account code only when
                    ' column 12 reads as a positive number. For example, "110301" and "7" give
                    ' "1103017".
                    If Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(12).Value.ToString) > 0 Then
                        rst.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(11).Value.ToString) + Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(12).Value.ToString)))
                    Else
                        rst.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(11).Value.ToString)))
                    End If
                    ' Every line stores column 4 in sh_fish and the receipt number from TextBoxX1
                    ' in sh_atf. The same fixed noe_atf text is written on all four lines.
                    rst.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(4).Value.ToString))
                    rst.Parameters.AddWithValue("@code_a", code_a)
                    rst.Parameters.AddWithValue("@code_sh", code_sh)
                    rst.Parameters.AddWithValue("@code_b", code_b)
                    rst.Parameters.AddWithValue("@code_da", code_da)
                    rst.Parameters.AddWithValue("@code_dy", code_dy)
                    rst.Parameters.AddWithValue("@code_t2", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(30).Value.ToString))
                    rst.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(31).Value.ToString))
                    rst.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(32).Value.ToString))
                    rst.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadDarjaryanVosol1.TextBoxX1.Text))
                    rst.Parameters.AddWithValue("@noe_atf", "در جریان وصول")

                    rst.ExecuteNonQuery()
                    radif = radif + 1
                    ' Second line: the credit side of the same amount in mab_bas, which balances
                    ' the first line. It uses the account in column 9, levels from columns 19 to
                    ' 22, detail from column 10 and groups from columns 23 to 25.
                    rst2 = New SqlCommand

                    rst2.Connection = ClsFunction.setcon()
                    rst2.Transaction = tr

                    rst2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                    rst2.Parameters.AddWithValue("@salmali", id_salmali)
                    rst2.Parameters.AddWithValue("@code_s", code_s)
                    rst2.Parameters.AddWithValue("@r", radif)

                    rst2.Parameters.AddWithValue("@code_h", Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(9).Value.ToString))

                    rst2.Parameters.AddWithValue("@code_g", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(19).Value.ToString))
                    rst2.Parameters.AddWithValue("@code_k", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(20).Value.ToString))
                    rst2.Parameters.AddWithValue("@code_m", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(21).Value.ToString))
                    rst2.Parameters.AddWithValue("@code_t", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(22).Value.ToString))
                    rst2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(10).Value.ToString))
                    rst2.Parameters.AddWithValue("@sharh_articl", shrfish)

                    rst2.Parameters.AddWithValue("@mab_bad", 0)
                    rst2.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(3).Value.ToString))

                    ' The column 10 detail is appended to the column 9 account only when it reads
                    ' as a positive number. "0", blank or non-numeric text leaves the bare account
                    ' code.
                    If Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(10).Value.ToString) > 0 Then
                        rst2.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(9).Value.ToString) + Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(10).Value.ToString)))
                    Else
                        rst2.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(9).Value.ToString))
                    End If
                    rst2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(4).Value.ToString))
                    rst2.Parameters.AddWithValue("@code_a", code_a)
                    rst2.Parameters.AddWithValue("@code_sh", code_sh)
                    rst2.Parameters.AddWithValue("@code_b", code_b)
                    rst2.Parameters.AddWithValue("@code_da", code_da)
                    rst2.Parameters.AddWithValue("@code_dy", code_dy)
                    rst2.Parameters.AddWithValue("@code_t2", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(23).Value.ToString))
                    rst2.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(24).Value.ToString))
                    rst2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(25).Value.ToString))
                    rst2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadDarjaryanVosol1.TextBoxX1.Text))
                    rst2.Parameters.AddWithValue("@noe_atf", "در جریان وصول")

                    rst2.ExecuteNonQuery()
                    radif = radif + 1
                    ' Third line: a debit of the same amount on the fixed code 915002, with fixed
                    ' levels 9, 15, 2 and 0 and a zero code_t2. It takes the second line's detail
                    ' (column 10) and groups (columns 24 and 25).
                    rst3 = New SqlCommand

                    rst3.Connection = ClsFunction.setcon()
                    rst3.Transaction = tr
                    rst3.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                    rst3.Parameters.AddWithValue("@salmali", id_salmali)
                    rst3.Parameters.AddWithValue("@code_s", code_s)
                    rst3.Parameters.AddWithValue("@r", radif)
                    rst3.Parameters.AddWithValue("@code_h", "915002")

                    rst3.Parameters.AddWithValue("@code_g", 9)
                    rst3.Parameters.AddWithValue("@code_k", 15)
                    rst3.Parameters.AddWithValue("@code_m", 2)
                    rst3.Parameters.AddWithValue("@code_t", 0)

                    rst3.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(10).Value.ToString))

                    rst3.Parameters.AddWithValue("@sharh_articl", shrfish)

                    rst3.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(3).Value.ToString))
                    rst3.Parameters.AddWithValue("@mab_bas", 0)
                    ' For detail 7 the code becomes "9150027"; without a positive detail it stays
                    ' "915002".
                    If Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(10).Value.ToString) > 0 Then
                        rst3.Parameters.AddWithValue("@code_h_m", "915002" + Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(10).Value.ToString))
                    Else
                        rst3.Parameters.AddWithValue("@code_h_m", "915002")
                    End If
                    rst3.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(4).Value.ToString))
                    rst3.Parameters.AddWithValue("@code_a", code_a)
                    rst3.Parameters.AddWithValue("@code_sh", code_sh)
                    rst3.Parameters.AddWithValue("@code_b", code_b)
                    rst3.Parameters.AddWithValue("@code_da", code_da)
                    rst3.Parameters.AddWithValue("@code_dy", code_dy)
                    rst3.Parameters.AddWithValue("@code_t2", 0)
                    rst3.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(24).Value.ToString))
                    rst3.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(25).Value.ToString))
                    rst3.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadDarjaryanVosol1.TextBoxX1.Text))
                    rst3.Parameters.AddWithValue("@noe_atf", "در جریان وصول")

                    rst3.ExecuteNonQuery()
                    radif = radif + 1
                    ' Fourth line: a credit on the fixed code 916002, with levels 9, 16, 2 and 0.
                    ' It takes the first line's detail (column 12) and groups (columns 31 and 32).
                    ' Each cheque therefore adds equal totals to both sides: an amount of 500000
                    ' yields 1000000 debit and 1000000 credit across its four lines.
                    rst4 = New SqlCommand

                    rst4.Connection = ClsFunction.setcon()
                    rst4.Transaction = tr
                    rst4.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                    rst4.Parameters.AddWithValue("@salmali", id_salmali)
                    rst4.Parameters.AddWithValue("@code_s", code_s)
                    rst4.Parameters.AddWithValue("@r", radif)
                    rst4.Parameters.AddWithValue("@code_h", "916002")

                    rst4.Parameters.AddWithValue("@code_g", 9)
                    rst4.Parameters.AddWithValue("@code_k", 16)
                    rst4.Parameters.AddWithValue("@code_m", 2)
                    rst4.Parameters.AddWithValue("@code_t", 0)
                    rst4.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(12).Value.ToString))

                    rst4.Parameters.AddWithValue("@sharh_articl", shrfish)
                    rst4.Parameters.AddWithValue("@mab_bad", 0)
                    rst4.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(3).Value.ToString))
                    ' As with the first line, the test reads column 12 and the appended detail
                    ' comes from column 12.
                    If Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(12).Value.ToString) > 0 Then
                        rst4.Parameters.AddWithValue("@code_h_m", "916002" + Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(12).Value.ToString))
                    Else
                        rst4.Parameters.AddWithValue("@code_h_m", "916002")
                    End If

                    rst4.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(4).Value.ToString))
                    rst4.Parameters.AddWithValue("@code_a", code_a)
                    rst4.Parameters.AddWithValue("@code_sh", code_sh)
                    rst4.Parameters.AddWithValue("@code_b", code_b)
                    rst4.Parameters.AddWithValue("@code_da", code_da)
                    rst4.Parameters.AddWithValue("@code_dy", code_dy)
                    rst4.Parameters.AddWithValue("@code_t2", 0)
                    rst4.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(31).Value.ToString))
                    rst4.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadDarjaryanVosol1.DataGridView1.GetRow(i).Cells(32).Value.ToString))
                    rst4.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadDarjaryanVosol1.TextBoxX1.Text))
                    rst4.Parameters.AddWithValue("@noe_atf", "در جریان وصول")

                    rst4.ExecuteNonQuery()
                    radif = radif + 1
                End If

            Next
        End If
        ' After the lines, the daryaft1kh row with Noe 1 and the receipt number gets sanad set to
        ' code_s. This runs in the same transaction, so the stamp and the lines commit or roll
        ' back together.
        rst = New SqlCommand

        rst.Connection = ClsFunction.setcon()
        rst.Transaction = tr

        rst.CommandText = " update daryaft1kh set sanad=@sanad where    Noe=1 and  code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        rst.CommandType = CommandType.Text
        rst.Parameters.AddWithValue("@sanad", code_s)
        ' CStr(Val(...)) normalises the receipt number text, so " 0041 " is matched as "41"; text
        ' that is not a number matches "0".
        rst.Parameters.AddWithValue("@code_d", CStr(Val(Form_Kh_AsnadDarjaryanVosol1.TextBoxX1.Text)))
        rst.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        rst.Parameters.AddWithValue("@code_a", If(code_a, ""))
        rst.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        rst.Parameters.AddWithValue("@code_b", If(code_b, ""))
        rst.Parameters.AddWithValue("@code_da", If(code_da, ""))
        rst.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        rst.ExecuteNonQuery()
        ' Commit is reached only after the header, every line and the receipt stamp have run
        ' without an exception.
        tr.Commit()
        Catch ex As Exception
            ' A failure before BeginTransaction, such as a failed Fill or a NullReferenceException
            ' from an empty grid cell, leaves tr as Nothing, and the exception is only re-raised.
            ' Throw without an argument keeps the original exception and stack trace, so the
            ' caller gets the exception and no return value.
            If tr IsNot Nothing Then tr.Rollback()
            Throw
        End Try


        ' The voucher number is shown in the receipt form's t4 only after a successful commit; the
        ' Integer is converted to text implicitly.
        Form_Kh_AsnadDarjaryanVosol1.t4.Text = code_s
        ds = Nothing

        Sabt_Form_Kh_Form_Kh_AsnadDarjaryanvosol = True
    End Function
End Class
