' Posts an approved budget as an accounting voucher: a header row in sanad1 and numbered article
' rows in sanad2, all scoped by the fiscal year and the codes code_a, code_sh, code_b, code_da and
' code_dy held by the form. The function first checks that the budget form's two totals match. It
' then either opens a new voucher or extends the voucher selected in DataGridView2. Finally it
' writes income lines on the mab_bad side, and expense and commitment lines on the mab_bas side.
' The voucher number travels in Atf and the running article number in r1, so the inserts depend on
' the order shown, and amounts are multiplied by a unit factor read from sal_mali. Every early
' exit leaves the Boolean result at its default of False.
Option Compare Text
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.Math

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when control reaches the last line; any Exit Function before it returns
    ''' False, whether it comes from a failed check or from a failed insert.
    ''' </summary>
    Private Function sabt_Form_Budget_Mosavab1() As Boolean
        Form_Budget_Mosavab_Daramad1.set_jammablag()
        ' Commas are stripped before Val because Val stops at the first comma, so "1,250" would
        ' read as 1. Posting goes ahead only when TextBoxX3 equals TextBoxX1 and TextBoxX3 is
        ' non-zero, so an all-zero budget is refused too. set_jammablag is called on the same form
        ' just before these text boxes are read.
        If Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) <> Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX1.Text, ",", "")) Or Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "جمع هزینه و درآمد براربر نمی باشد", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' dg_show runs before leaving here and on the two date refusals below, even though
            ' nothing was written.
            dg_show()
            Exit Function
        End If
        ' The adapter's select command gets the fiscal-year and scope parameters once; each later
        ' query replaces only CommandText, so all the selects below share these values.
        Dim da1 As New SqlDataAdapter
        Dim Ds1 As New DataSet
        ' Atf ends up as the voucher number (code_s) under which every sanad2 row is written.
        Dim Atf As Integer = 0
        da1.SelectCommand = New SqlCommand
        da1.SelectCommand.Connection = ClsFunction.setcon()
        da1.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali)
        da1.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        da1.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        da1.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        da1.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        da1.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        ' r1 is the article number (column r) for the next sanad2 row, and it is raised after each
        ' successful insert.
        Dim r1 As Integer
        Dim cid As SqlCommand
        r1 = 0
        If sabt_new = False Then
            ' With no rows in DataGridView2 there is no voucher to extend, so the function returns
            ' False without a message.
            If DataGridView2.Rows.Count < 1 Then
                Exit Function
            End If
            ' Column 0 of the grid's current row is taken as the voucher number code_s. The
            ' adapter keeps this parameter for both selects that follow.
            da1.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            ' max(r) gives the last article number already in the voucher. When the voucher has no
            ' articles the null result reads as 0 through Val, and numbering starts at 1.
            da1.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(Ds1, "sanad2")
            da1.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(Ds1, "sanad1")
            ' The voucher's stored date must equal the form's date field t5 after trimming;
            ' otherwise nothing is added to it.
            If Trim(Ds1.Tables("sanad1").Rows(0).Item(0)) <> Trim(Form_Budget_Mosavab1.t5.Text) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            ' Example: voucher 12 whose last article is 7 gives Atf = 12 and r1 = 8, so the new
            ' articles follow the existing ones.
            Atf = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            r1 = Val(Ds1.Tables("sanad2").Rows(0).Item(0).ToString) + 1
        End If
        ' New-voucher path: find the next code_s, write the sanad1 header, then number the
        ' articles from 1.
        If sabt_new = True Then
            da1.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(Ds1, "sanad")
            ' The dates are compared as strings, with text comparison under Option Compare Text,
            ' so the order holds only when both use the same fixed-width layout. VB's And does not
            ' short-circuit, so TestControlDate is called every time. An earlier date is refused
            ' only when that call returns True.
            If Form_Budget_Mosavab1.t5.Text < Ds1.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate() = True Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            ' max(code_s) + 1 becomes the new voucher number. With no vouchers in this scope the
            ' null max reads as 0 through Val, so the first voucher is 1.
            da1.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(Ds1, "sanad11")
            If Ds1.Tables("sanad11").Rows.Count > 0 Then
                r1 = Val(Ds1.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                r1 = 1
            End If
            ' The header is inserted with taraz True, an empty sharh, sabt_g False and sabt_m from
            ' SabtSanadN, using the same scope keys as the selects.
            cid = New SqlCommand
            cid.Connection = ClsFunction.setcon()
            cid.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)" & _
                       "values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cid.Parameters.AddWithValue("@salmali", id_salmali)
            cid.Parameters.AddWithValue("@code_s", r1)
            cid.Parameters.AddWithValue("@date_s", Form_Budget_Mosavab1.t5.Text)
            cid.Parameters.AddWithValue("@sharh", "")
            cid.Parameters.AddWithValue("@taraz", True)
            cid.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            cid.Parameters.AddWithValue("@sabt_g", False)
            cid.Parameters.AddWithValue("@code_a", code_a)
            cid.Parameters.AddWithValue("@code_sh", code_sh)
            cid.Parameters.AddWithValue("@code_b", code_b)
            cid.Parameters.AddWithValue("@code_da", code_da)
            cid.Parameters.AddWithValue("@code_dy", code_dy)
            cid.ExecuteNonQuery()
            ' The new header's Atf column is then set to its own code_s, matched on the same scope
            ' keys as the insert.
            objDbfunctions.FunQry("update sanad1 set Atf='" & r1 & "' " & " where code_s='" & r1 & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            ' From here Atf holds the voucher number. r1 is reset to 1 because it now counts
            ' articles inside that voucher instead of vouchers.
            Atf = r1
            r1 = 1
        Else
            ' For an existing voucher, test_sand gets the selected voucher number and an empty
            ' string. A False result stops the function before any article is written.
            If test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "") = False Then
                Exit Function
            End If
        End If
        Dim m, Sharh_Articl As String
        m = ""
        m = "ثبت بودجه مصوب"
        ' Every article written below carries this same description.
        Sharh_Articl = ""
        Sharh_Articl = "ثبت بودجه مصوب"
        Sharh_Articl = "ثبت بودجه مصوب"
        Dim cid1 As SqlCommand
        ' Unit factor applied to every posted amount; it stays 1 when sal_mali has no matching
        ' row.
        Dim tedad_ragham_TabileArgamBeMelion As Integer = 1
        Dim TabileArgamBeMelion As New DataTable
        ' The setting is read with code_dy fixed to '0', unlike the other queries, which use the
        ' form's code_dy.
        TabileArgamBeMelion = objDbfunctions.FunQry(" select TabileArgamBeMelion from sal_mali where code='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='0'", ClsFunction.DataType.DataTable)
        If TabileArgamBeMelion.Rows.Count > 0 Then
            ' Setting 0 multiplies by 1000, 1 by 1000000 and 2 by 1, and any other value keeps 1.
            ' Example: an approved 250 under setting 0 is posted as 250000.
            If Val(TabileArgamBeMelion.Rows(0).Item(0).ToString) = 0 Then tedad_ragham_TabileArgamBeMelion = 1000
            If Val(TabileArgamBeMelion.Rows(0).Item(0).ToString) = 1 Then tedad_ragham_TabileArgamBeMelion = 1000000
            If Val(TabileArgamBeMelion.Rows(0).Item(0).ToString) = 2 Then tedad_ragham_TabileArgamBeMelion = 1
        End If
        Dim dt_budj As New DataTable
        ' Income source: only lines of the CodeGDaramad group with a positive mab_boje_m are read.
        ' They are ordered by their codes, so article numbers follow account order.
        dt_budj = objDbfunctions.FunQry(" select  code_g,code_k,code_m,code_t, code_t2,code_h_t2,name_t2,mab_boje_m from budje_pishnahadi_daramad_show where  mab_boje_m>0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " and code_g='" & CodeGDaramad & "' order by code_g,code_k,code_m,code_t, code_t2 ", ClsFunction.DataType.DataTable)
        Dim i As Integer
        If dt_budj.Rows.Count > 0 Then
            For i = 0 To dt_budj.Rows.Count - 1
                Try
                    cid1 = New SqlCommand
                    cid1.Connection = ClsFunction.setcon()
                    cid1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)" & _
                               "values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    cid1.Parameters.AddWithValue("@salmali", id_salmali)
                    cid1.Parameters.AddWithValue("@code_s", Atf)
                    cid1.Parameters.AddWithValue("@r", r1)
                    ' The account code comes from Form_tarif_hasab.code_hasab, built from group 6
                    ' and the row's code_k, code_m, code_t and code_t2. The same value is written
                    ' to code_h_m, and code_mh, code_goroh and code_zirgoroh are all 0 for income.
                    cid1.Parameters.AddWithValue("@code_h", Form_tarif_hasab.code_hasab(6, Val(dt_budj.Rows(i).Item(1).ToString), Val(dt_budj.Rows(i).Item(2).ToString), Val(dt_budj.Rows(i).Item(3).ToString), Val(dt_budj.Rows(i).Item(4).ToString)))
                    cid1.Parameters.AddWithValue("@code_g", 6)
                    cid1.Parameters.AddWithValue("@code_k", Val(dt_budj.Rows(i).Item(1).ToString))
                    cid1.Parameters.AddWithValue("@code_m", Val(dt_budj.Rows(i).Item(2).ToString))
                    cid1.Parameters.AddWithValue("@code_t", Val(dt_budj.Rows(i).Item(3).ToString))
                    cid1.Parameters.AddWithValue("@code_mh", 0)
                    cid1.Parameters.AddWithValue("@sharh_articl", Sharh_Articl)
                    ' Income goes on the mab_bad side with mab_bas 0. Column 7 is mab_boje_m,
                    ' scaled by the unit factor.
                    cid1.Parameters.AddWithValue("@mab_bad", Val(dt_budj.Rows(i).Item(7).ToString) * tedad_ragham_TabileArgamBeMelion)
                    cid1.Parameters.AddWithValue("@mab_bas", 0)
                    cid1.Parameters.AddWithValue("@code_h_m", Form_tarif_hasab.code_hasab(6, Val(dt_budj.Rows(i).Item(1).ToString), Val(dt_budj.Rows(i).Item(2).ToString), Val(dt_budj.Rows(i).Item(3).ToString), Val(dt_budj.Rows(i).Item(4).ToString)))
                    cid1.Parameters.AddWithValue("@sh_fish", "")
                    cid1.Parameters.AddWithValue("@code_a", code_a)
                    cid1.Parameters.AddWithValue("@code_sh", code_sh)
                    cid1.Parameters.AddWithValue("@code_b", code_b)
                    cid1.Parameters.AddWithValue("@code_da", code_da)
                    cid1.Parameters.AddWithValue("@code_dy", code_dy)
                    cid1.Parameters.AddWithValue("@code_t2", Val(dt_budj.Rows(i).Item(4).ToString))
                    cid1.Parameters.AddWithValue("@code_goroh", 0)
                    cid1.Parameters.AddWithValue("@code_zirgoroh", 0)
                    cid1.Parameters.AddWithValue("@sh_atf", 0)
                    cid1.Parameters.AddWithValue("@noe_atf", "ثبت بودجه مصوب")
                    cid1.ExecuteNonQuery()
                    ' r1 advances only after a successful insert. A row whose insert throws
                    ' shows its error and stops the posting, which then returns False.
                    r1 = r1 + 1
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Function
                End Try
            Next
        End If
        ' Expense rows come from CodeGHazine with a positive approved amount. They are posted on
        ' the mab_bas side.
        dt_budj = objDbfunctions.FunQry(" SELECT        code_g, code_k, code_m, code_t, code_t2, code_gv, code_zv, code_m1, code_m2, code_m3, mab_mosavab  FROM            budje_pishnahadi_hazinejariE where  mab_mosavab>0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " and code_g='" & CodeGHazine & "' order by code_g,code_k,code_m,code_t, code_t2, code_gv, code_zv, code_m1, code_m2, code_m3 ", ClsFunction.DataType.DataTable)
        If dt_budj.Rows.Count > 0 Then
            For i = 0 To dt_budj.Rows.Count - 1
                Try
                    cid1 = New SqlCommand
                    cid1.Connection = ClsFunction.setcon()
                    cid1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,code_m1,code_m2,code_m3)" & _
                               "values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@code_m1,@code_m2,@code_m3)"
                    cid1.Parameters.AddWithValue("@salmali", id_salmali)
                    cid1.Parameters.AddWithValue("@code_s", Atf)
                    cid1.Parameters.AddWithValue("@r", r1)
                    ' Expense lines keep group 6 but shift code_k by 3, so a source code_k of 1 is
                    ' posted under 4. The same shifted value feeds code_hasab.
                    cid1.Parameters.AddWithValue("@code_h", Form_tarif_hasab.code_hasab(6, Val(dt_budj.Rows(i).Item(1).ToString) + 3, Val(dt_budj.Rows(i).Item(2).ToString), Val(dt_budj.Rows(i).Item(3).ToString), Val(dt_budj.Rows(i).Item(4).ToString)))
                    cid1.Parameters.AddWithValue("@code_g", 6)
                    cid1.Parameters.AddWithValue("@code_k", (Val(dt_budj.Rows(i).Item(1).ToString) + 3))
                    cid1.Parameters.AddWithValue("@code_m", Val(dt_budj.Rows(i).Item(2).ToString))
                    cid1.Parameters.AddWithValue("@code_t", Val(dt_budj.Rows(i).Item(3).ToString))
                    Dim code_mh As String = ""
                    Try
                        ' code_mh is looked up in zirgroh_vabaste using the row's code_gv,
                        ' code_zv, code_m1, code_m2 and code_m3 together with the scope. Any error
                        ' in this lookup is swallowed, code_mh stays empty, and the article is
                        ' still written.
                        code_mh = objDbfunctions.FunQry("select code_boje  from zirgroh_vabaste  where  code_groh='" & Val(dt_budj.Rows(i).Item(5).ToString) & "' and code_m='" & Val(dt_budj.Rows(i).Item(6).ToString) & "' and code_m1='" & Val(dt_budj.Rows(i).Item(7).ToString) & "' and code_m2='" & Val(dt_budj.Rows(i).Item(8).ToString) & "' and code_m3='" & Val(dt_budj.Rows(i).Item(9).ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                    End Try
                    cid1.Parameters.AddWithValue("@code_mh", code_mh)
                    cid1.Parameters.AddWithValue("@sharh_articl", Sharh_Articl)
                    cid1.Parameters.AddWithValue("@mab_bad", 0)
                    ' Column 10 is mab_mosavab, scaled by the unit factor; mab_bad is 0 for
                    ' expenses.
                    cid1.Parameters.AddWithValue("@mab_bas", Val(dt_budj.Rows(i).Item(10).ToString) * tedad_ragham_TabileArgamBeMelion)
                    ' code_h_m is the trimmed account code with code_mh appended, so with an empty
                    ' code_mh it equals code_h.
                    cid1.Parameters.AddWithValue("@code_h_m", Form_tarif_hasab.code_hasab(6, Val(dt_budj.Rows(i).Item(1).ToString) + 3, Val(dt_budj.Rows(i).Item(2).ToString), Val(dt_budj.Rows(i).Item(3).ToString), Val(dt_budj.Rows(i).Item(4).ToString)).ToString.Trim + code_mh)
                    cid1.Parameters.AddWithValue("@sh_fish", "")
                    cid1.Parameters.AddWithValue("@code_a", code_a)
                    cid1.Parameters.AddWithValue("@code_sh", code_sh)
                    cid1.Parameters.AddWithValue("@code_b", code_b)
                    cid1.Parameters.AddWithValue("@code_da", code_da)
                    cid1.Parameters.AddWithValue("@code_dy", code_dy)
                    cid1.Parameters.AddWithValue("@code_t2", Val(dt_budj.Rows(i).Item(4).ToString))
                    ' Expense articles carry code_goroh 28 and take code_zirgoroh from code_zv
                    ' (column 6), along with the three code_m1 to code_m3 values.
                    cid1.Parameters.AddWithValue("@code_goroh", 28)
                    cid1.Parameters.AddWithValue("@code_zirgoroh", Val(dt_budj.Rows(i).Item(6).ToString))
                    cid1.Parameters.AddWithValue("@sh_atf", 0)
                    cid1.Parameters.AddWithValue("@noe_atf", "ثبت بودجه مصوب")
                    cid1.Parameters.AddWithValue("@code_m1", Val(dt_budj.Rows(i).Item(7).ToString))
                    cid1.Parameters.AddWithValue("@code_m2", Val(dt_budj.Rows(i).Item(8).ToString))
                    cid1.Parameters.AddWithValue("@code_m3", Val(dt_budj.Rows(i).Item(9).ToString))

                    cid1.ExecuteNonQuery()
                    r1 = r1 + 1
                Catch ex As Exception
                    ' Same rule as the income loop: the first failed insert shows its message and
                    ' returns False.
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Function
                End Try
            Next
        End If
        ' mabTedarokat collects the commitment amount posted as a single extra article after the
        ' expense lines.
        Dim mabTedarokat As Double
        mabTedarokat = 0
        Dim dt_masaref3 As New DataTable
        ' Reads budje_masaref rows with Id 4, 5, 6 or -2. Each amount is split by its percentage
        ' into an h part and a d part, and each part is rounded to whole units.
        dt_masaref3 = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth, " & _
        " round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd " & _
        "   from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & id_salmali & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt_masaref3.Rows.Count > 0 Then
            ' Only the MabMs pair is used, and adding its two parts restores the full MabMs total
            ' up to rounding. Example: MabMs 1000 with darsadmd 30 gives MabMsh 300 and MabMsd
            ' 700, so mabTedarokat is 1000.
            mabTedarokat = Val(dt_masaref3.Rows(0).Item("MabMsd").ToString) + Val(dt_masaref3.Rows(0).Item("MabMsh").ToString)
        End If
        ' With no commitment amount, neither the account nor the article is created.
        If mabTedarokat > 0 Then
            ' Account 6/6/25 is looked up in moein_hasab for this scope. When it is missing, it is
            ' inserted with code_h 606025 before the article that uses it is written.
            dt_masaref3 = objDbfunctions.FunQry("select name_m from moein_hasab  where code_g=6 and code_k=6 and code_m=25 and  salmali='" & id_salmali & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt_masaref3.Rows.Count < 1 Then
                objDbfunctions.FunQry("insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)" & _
                                      "values('" & id_salmali & "' ,6,6,25,N'تعهدات قطعی سنواتی',N'بدون ماهيت',N'0',N'606025','','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "','')", ClsFunction.DataType.DataTable)
            End If
            Try
                Dim cid2 As SqlCommand
                cid2 = New SqlCommand
                cid2.Connection = ClsFunction.setcon()
                cid2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,code_m1,code_m2,code_m3)" & _
                           "values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@code_m1,@code_m2,@code_m3)"
                cid2.Parameters.AddWithValue("@salmali", id_salmali)
                cid2.Parameters.AddWithValue("@code_s", Atf)
                cid2.Parameters.AddWithValue("@r", r1)
                ' The commitment article uses the fixed code 606025 for both code_h and code_h_m,
                ' and 0 for every grouping and sub-code.
                cid2.Parameters.AddWithValue("@code_h", "606025")
                cid2.Parameters.AddWithValue("@code_g", 6)
                cid2.Parameters.AddWithValue("@code_k", 6)
                cid2.Parameters.AddWithValue("@code_m", 25)
                cid2.Parameters.AddWithValue("@code_t", 0)
                cid2.Parameters.AddWithValue("@code_mh", 0)
                cid2.Parameters.AddWithValue("@sharh_articl", Sharh_Articl)
                cid2.Parameters.AddWithValue("@mab_bad", 0)
                ' Posted on the mab_bas side and scaled by the same unit factor as the other
                ' lines.
                cid2.Parameters.AddWithValue("@mab_bas", mabTedarokat * tedad_ragham_TabileArgamBeMelion)
                cid2.Parameters.AddWithValue("@code_h_m", "606025")
                cid2.Parameters.AddWithValue("@sh_fish", "")
                cid2.Parameters.AddWithValue("@code_a", code_a)
                cid2.Parameters.AddWithValue("@code_sh", code_sh)
                cid2.Parameters.AddWithValue("@code_b", code_b)
                cid2.Parameters.AddWithValue("@code_da", code_da)
                cid2.Parameters.AddWithValue("@code_dy", code_dy)
                cid2.Parameters.AddWithValue("@code_t2", 0)
                cid2.Parameters.AddWithValue("@code_goroh", 0)
                cid2.Parameters.AddWithValue("@code_zirgoroh", 0)
                cid2.Parameters.AddWithValue("@sh_atf", 0)
                cid2.Parameters.AddWithValue("@noe_atf", "ثبت بودجه مصوب")
                cid2.Parameters.AddWithValue("@code_m1", 0)
                cid2.Parameters.AddWithValue("@code_m2", 0)
                cid2.Parameters.AddWithValue("@code_m3", 0)
                cid2.ExecuteNonQuery()
                r1 = r1 + 1
            Catch ex As Exception
                ' A failed commitment insert also returns False, because the function never
                ' reaches the assignment of True.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End Try
        End If
        ' Control reaches this point only after every insert above has run without an exception.
        Ds1 = Nothing
        sabt_Form_Budget_Mosavab1 = True
    End Function

End Class
