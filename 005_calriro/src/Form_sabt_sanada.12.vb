' Posts a request (darkhast) as an accounting voucher: one header row in sanad1 and article rows
' in sanad2, all scoped by the financial year and the code_a/code_sh/code_b/code_da/code_dy values
' held in set_data. When sabt_new is False, the articles are appended to the voucher selected in
' DataGridView2. Otherwise a new voucher header is created first. The request rows in darkhast2
' become debit articles, and the amount in Form_Kh_Darkhast1.t5 becomes one credit article. The
' voucher number is then written back to darkhast1 and to Form_Kh_Darkhast1.t4. Option Compare
' Text makes the String "<" and "<>" checks below compare as text.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

#Region "sabt_sanad"
    ''' <summary>
    ''' Returns True only when every step runs to the end. Each Exit Function leaves the Boolean
    ''' result at its default of False, so callers see False for an empty grid, a date mismatch or
    ''' failed ordering, or a rejection by test_sand.
    ''' </summary>
    Function sabt_Form_Kh_Darkhast() As Boolean
        Dim sanad As Integer
        Dim Sharh_nardeh_sl As String
        Dim Sharh As String
        Dim dt, dt1, dt2, dt3, dt4 As DataTable
        Dim dtCmd As SqlCommand
        Dim maxr As Integer
        Dim ok_sabt As Boolean = False
        Dim adp As New SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlCommand
        adp.SelectCommand.Connection = ClsFunction.setcon()
        ' These scope parameters stay on the one select command and are reused by every SELECT run
        ' through adp, so each query sees the same year and scope filters.
        adp.SelectCommand.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        adp.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
        adp.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        adp.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
        adp.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
        adp.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        ' sanad holds the voucher number (code_s) and maxr holds the next article row number r.
        ' Both are set in the branch below and read by every sanad2 insert.
        sanad = 0
        maxr = 0
        Dim sr As Integer

        ' Appending needs a selected voucher, so an empty grid only refreshes it with dg_show and
        ' aborts.
        If sabt_new = False Then
            If DataGridView2.Rows.Count < 1 Then
                Call dg_show()
                Exit Function
            End If
            ' @code_s is added only in this branch, because the new-voucher queries filter by
            ' scope alone.
            adp.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            adp.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "sanad2")
            adp.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "sanad1")
            ' The first sanad1 row is read without a count check, so the selected voucher must
            ' exist in scope. Articles may be added only when its date equals the form date in t2,
            ' compared as text after trimming.
            If Trim(CType(ds.Tables("sanad1").Rows(0)(0), String)) <> Trim(CType(Form_Kh_Darkhast1.t2, TextBox).Text) Then

                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                Call dg_show()
                Exit Function
            End If

            sanad = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            ' max(r) gives NULL when the voucher has no articles yet. ToString then returns "",
            ' and Val("") + 1 = 1. With existing rows 1 to 3, new articles start at r = 4.
            maxr = Val(ds.Tables("sanad2").Rows(0)(0).ToString) + 1
        End If
        If sabt_new = True Then
            adp.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "sanad")
            ' The dates are compared as strings, so the ordering is right only for date strings of
            ' equal width and field order. If the scope has no vouchers, max(date_s) is NULL and
            ' becomes "", and no date sorts below "". A form date earlier than the latest voucher
            ' is rejected only while TestControlDate returns True. VB "And" evaluates both sides.
            If ((CType(Form_Kh_Darkhast1.t2, TextBox).Text < ds.Tables("sanad").Rows(0)(0).ToString) And (Form_sanad_ha1a.TestControlDate() = True)) Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Call dg_show()
                Exit Function
            End If
            adp.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "sanad11")
            If ds.Tables("sanad11").Rows.Count > 0 Then
                ' The next voucher number is the scope's highest code_s plus one. With no
                ' vouchers, the NULL max gives Val("") + 1 = 1.
                sr = Val(ds.Tables("sanad11").Rows(0)(0).ToString) + 1
            Else
                sr = 1
            End If
            Dim IC1 As New SqlCommand
            IC1.Connection = ClsFunction.setcon()
            ' The header is inserted with noe fixed at 4, taraz True and sabt_g False. sabt_m is
            ' taken from SabtSanadN, and the description is the trimmed t3 text.
            IC1.CommandText = "insert into sanad1(noe,salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(4,@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            IC1.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            IC1.Parameters.AddWithValue("@code_s", sr)
            IC1.Parameters.AddWithValue("@date_s", CType(Form_Kh_Darkhast1.t2, TextBox).Text)
            IC1.Parameters.AddWithValue("@sharh", CType(Form_Kh_Darkhast1.t3, TextBox).Text.Trim)
            IC1.Parameters.AddWithValue("@taraz", True)
            IC1.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            IC1.Parameters.AddWithValue("@sabt_g", False)
            IC1.Parameters.AddWithValue("@code_a", set_data.code_a)
            IC1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            IC1.Parameters.AddWithValue("@code_b", set_data.code_b)
            IC1.Parameters.AddWithValue("@code_da", set_data.code_da)
            IC1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            IC1.ExecuteNonQuery()

            ' Atf on the new header is set to its own code_s. The WHERE uses the same scope as the
            ' insert so that it hits only this header.
            objDbfunctions.FunQry("update sanad1 set Atf='" & sr & "'  where code_s='" & sr & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            sanad = sr
            ' A fresh voucher has no articles, so numbering starts at r = 1.
            maxr = 1
        Else
            ' When appending, test_sand must also accept the selected voucher number. It runs
            ' after the date check, and a False result aborts before any article is written.
            If test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "") = False Then
                Exit Function
            End If
        End If
        Sharh = ""
        Sharh = "درخواست" & Trim(CType(Form_Kh_Darkhast1.t1, TextBox).Text) & " - " & Trim(CType(Form_Kh_Darkhast1.t2, TextBox).Text)
        If CType(Form_Kh_Darkhast1.t3, TextBox).Text <> "" Then Sharh = Sharh & " - " & Trim(CType(Form_Kh_Darkhast1.t3, TextBox).Text)

        Sharh_nardeh_sl = ""
        dt = New DataTable
        dt1 = New DataTable
        dt2 = New DataTable
        dt3 = New DataTable
        dt4 = New DataTable
        ' Loads the darkhast2 lines with a positive mab for the request number in t1, within the
        ' same year and scope. Val turns t1 into a number, so a non-numeric entry queries code_d
        ' 0.
        dt = objDbfunctions.FunQry("select * from darkhast2  where mab>0  and  code_d='" & Val(CType(Form_Kh_Darkhast1.t1, TextBox).Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If Val(dt.Rows(0)("mab").ToString) > 0 Then
                ' Each request line becomes one debit article (mab_bad = mab, mab_bas = 0) that
                ' copies the line's codes. r increases by one per row. For a new voucher with
                ' three lines, r runs 1, 2, 3 and maxr ends at 4.
                For i As Integer = 0 To dt.Rows.Count - 1
                    Sharh_nardeh_sl = "درخواست شماره " & Trim(CType(Form_Kh_Darkhast1.t1, TextBox).Text) & " - منابع مالی قابل دریافت"
                    Dim iC As New SqlCommand
                    iC.Connection = ClsFunction.setcon()
                    iC.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@code_m1,@code_m2,@code_m3)"
                    iC.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                    iC.Parameters.AddWithValue("@code_s", sanad)
                    iC.Parameters.AddWithValue("@r", maxr)
                    iC.Parameters.AddWithValue("@code_h", dt.Rows(i)("code_h").ToString.Trim)
                    iC.Parameters.AddWithValue("@code_g", Val(dt.Rows(i)("code_g").ToString.Trim))
                    iC.Parameters.AddWithValue("@code_k", Val(dt.Rows(i)("code_k").ToString.Trim))
                    iC.Parameters.AddWithValue("@code_m", Val(dt.Rows(i)("code_m").ToString.Trim))
                    iC.Parameters.AddWithValue("@code_t", Val(dt.Rows(i)("code_t").ToString.Trim))
                    iC.Parameters.AddWithValue("@code_mh", Val(dt.Rows(i)("code_mh").ToString.Trim))
                    iC.Parameters.AddWithValue("@sharh_articl", Sharh_nardeh_sl)
                    iC.Parameters.AddWithValue("@mab_bad", Val(dt.Rows(i)("mab").ToString))
                    iC.Parameters.AddWithValue("@mab_bas", 0)
                    ' code_h_m is the text join of the trimmed code_h and code_mh, for example
                    ' "610" & "5" gives "6105".
                    iC.Parameters.AddWithValue("@code_h_m", dt.Rows(i)("code_h").ToString.Trim + dt.Rows(i)("code_mh").ToString.Trim)
                    iC.Parameters.AddWithValue("@sh_fish", "")
                    iC.Parameters.AddWithValue("@code_a", set_data.code_a)
                    iC.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    iC.Parameters.AddWithValue("@code_b", set_data.code_b)
                    iC.Parameters.AddWithValue("@code_da", set_data.code_da)
                    iC.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    iC.Parameters.AddWithValue("@code_t2", Val(dt.Rows(i)("code_t2").ToString.Trim))
                    iC.Parameters.AddWithValue("@code_goroh", Val(dt.Rows(i)("code_goroh").ToString.Trim))
                    iC.Parameters.AddWithValue("@code_zirgoroh", Val(dt.Rows(i)("code_zirgoroh").ToString.Trim))
                    ' sh_atf and noe_atf link each article back to the request number, so the
                    ' voucher rows can be traced to the request.
                    iC.Parameters.AddWithValue("@sh_atf", Val(CType(Form_Kh_Darkhast1.t1, TextBox).Text))
                    iC.Parameters.AddWithValue("@noe_atf", "درخواست")
                    iC.Parameters.AddWithValue("@code_m1", Val(dt.Rows(i)("code_m1").ToString.Trim))
                    iC.Parameters.AddWithValue("@code_m2", Val(dt.Rows(i)("code_m2").ToString.Trim))
                    iC.Parameters.AddWithValue("@code_m3", Val(dt.Rows(i)("code_m3").ToString.Trim))
                    iC.ExecuteNonQuery()
                    maxr = maxr + 1
                Next
            End If
        End If
        ' The t5 total is parsed after its thousands separators are removed, so "1,250,000"
        ' becomes 1250000. A zero, empty or non-numeric total adds no credit line.
        If Val(Replace(CType(Form_Kh_Darkhast1.t5, TextBox).Text, ",", "")) > 0 Then
            Sharh_nardeh_sl = "درخواست شماره " & Trim(CType(Form_Kh_Darkhast1.t1, TextBox).Text) & " - منابع مالی قابل دریافت"
            Dim iC As New SqlCommand
            iC.Connection = ClsFunction.setcon()
            ' This insert leaves out code_m1, code_m2 and code_m3, which the debit inserts do set.
            iC.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
            iC.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            iC.Parameters.AddWithValue("@code_s", sanad)
            ' The credit article takes the next r after the debit lines, for example 4 after the
            ' three lines in the earlier example.
            iC.Parameters.AddWithValue("@r", maxr)
            iC.Parameters.AddWithValue("@code_h", "6100001")
            iC.Parameters.AddWithValue("@code_g", 6)
            iC.Parameters.AddWithValue("@code_k", 10)
            iC.Parameters.AddWithValue("@code_m", 1)
            iC.Parameters.AddWithValue("@code_t", 0)
            iC.Parameters.AddWithValue("@code_mh", 0)
            iC.Parameters.AddWithValue("@sharh_articl", Sharh_nardeh_sl)
            iC.Parameters.AddWithValue("@mab_bad", 0)
            ' The whole t5 total is posted as a single credit (mab_bas) against the fixed code_h
            ' 6100001. This balances the per-line debits only if t5 equals their sum.
            iC.Parameters.AddWithValue("@mab_bas", Val(Replace(CType(Form_Kh_Darkhast1.t5, TextBox).Text, ",", "")))
            iC.Parameters.AddWithValue("@code_h_m", "6100001")
            iC.Parameters.AddWithValue("@sh_fish", "")
            iC.Parameters.AddWithValue("@code_a", set_data.code_a)
            iC.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            iC.Parameters.AddWithValue("@code_b", set_data.code_b)
            iC.Parameters.AddWithValue("@code_da", set_data.code_da)
            iC.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            iC.Parameters.AddWithValue("@code_t2", 0)
            iC.Parameters.AddWithValue("@code_goroh", 0)
            iC.Parameters.AddWithValue("@code_zirgoroh", 0)
            iC.Parameters.AddWithValue("@sh_atf", Val(CType(Form_Kh_Darkhast1.t1, TextBox).Text))
            iC.Parameters.AddWithValue("@noe_atf", "درخواست")
            iC.ExecuteNonQuery()
            maxr = maxr + 1
        End If


        dtCmd = New SqlCommand
        objDbfunctions.FunQry("ALTER TABLE darkhast1  ALTER COLUMN   sanad  [nvarchar](20)", ClsFunction.DataType.DataTable)
        dtCmd.Connection = ClsFunction.setcon()
        ' Stores the voucher number on the request header in darkhast1, matched by the trimmed t1
        ' request number and the same scope.
        dtCmd.CommandText = " update darkhast1 set sanad=@sanad where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        dtCmd.CommandType = CommandType.Text
        dtCmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        dtCmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        dtCmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        dtCmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        dtCmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        dtCmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        dtCmd.Parameters.AddWithValue("@code_d", Trim(CType(Form_Kh_Darkhast1.t1, TextBox).Text))
        dtCmd.Parameters.AddWithValue("@sanad", sanad)
        dtCmd.ExecuteNonQuery()
        ' Shows the voucher number on the request form, then lets Form_Kh_Darkhast1.set_sabt react
        ' to the saved state.
        CType(Form_Kh_Darkhast1.t4, TextBox).Text = sanad
        Form_Kh_Darkhast1.set_sabt()
        ds = Nothing
        ok_sabt = True


        Return ok_sabt
    End Function
#End Region


End Class
