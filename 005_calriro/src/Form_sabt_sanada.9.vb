' Posts an approved budget as one accounting voucher: a header row in sanad1 and numbered article
' rows in sanad2. The function first checks that two totals on Form_Budget_Mosavab_Daramad1 are
' equal and non-zero. It then either appends to the voucher selected in DataGridView2 or creates a
' new voucher, depending on sabt_new. After that it writes debit articles for revenue rows, credit
' articles for expense rows, and one optional credit on account 606025. Budget figures are read
' under code_dy '0', while every voucher row is written under set_data.code_dy, which is reset to
' "1" before any write.
Option Compare Text

Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only if it reaches the end without an exception. Every validation failure shows
    ''' a message, calls dg_show and leaves with False. Any exception, including those from the
    ''' header queries, is swallowed by the outer Catch and also yields False.
    ''' </summary>
    Private Function sabt_Form_Budget_Khartablebodje() As Boolean
        Try
            ' Setting False first means each early Exit Function and the outer Catch return False
            ' without assigning it again.
            sabt_Form_Budget_Khartablebodje = False

            ' set_jammablag is run with code_dy "0" so the totals come from the code_dy '0' budget
            ' data. Resetting to "1" afterwards makes every parameter and string below that uses
            ' set_data.code_dy write to the code_dy "1" ledger.
            set_data.code_dy = "0"
            Form_Budget_Mosavab_Daramad1.set_jammablag()
            set_data.code_dy = "1"

            ' Commas are stripped before Val, so "1,250,000" is read as 1250000 rather than 1.
            ' Posting is refused when the two totals differ, or when TextBoxX3 is zero, because
            ' such a voucher would have nothing to post or would not balance.
            If Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) <> Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX1.Text, ",", "")) Or Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) = 0 Then
                Pmsgbox.ShowMessage(1, "جمع هزینه و درآمد براربر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function

            End If
            ' A single adapter and parameter set serves several SELECTs. Each Fill targets a
            ' differently named table in ds, so earlier results are not mixed into later ones.
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = ClsFunction.setcon
            ' code_s1 holds the voucher number that every article is written under. r1 holds the
            ' next article row number inside that voucher.
            Dim code_s1 As Integer = 0
            Dim r1 As Integer = 0
            ' Appending to an existing voucher requires a selected grid row, whose first cell
            ' holds the voucher number code_s.
            If sabt_new = False Then
                If DataGridView2.Rows.Count < 1 Then
                    Exit Function
                End If
                da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString()))
                da.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                ' max(r) gives the last article number already in the voucher, so new articles
                ' continue after it.
                da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad2")

                da.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad1")
                ' The form's posting date must equal the stored date of the chosen voucher. If
                ' sanad1 has no matching row, Rows(0) throws and the outer Catch returns False.
                If Trim(ds.Tables("sanad1").Rows(0).Item(0)) <> Trim(set_data.date_roze) Then
                    Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    dg_show()
                    Exit Function
                End If

                code_s1 = Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString())
                ' An empty voucher makes max(r) NULL; its ToString is empty, Val gives 0, and r1
                ' starts at 1. With existing rows 1–4, r1 becomes 5.
                r1 = Val(ds.Tables("sanad2").Rows(0).Item(0).ToString()) + 1

            End If
            ' A new voucher is numbered within the same
            ' salmali/code_a/code_sh/code_b/code_da/code_dy scope used by all the other queries.
            If sabt_new = True Then

                da.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                da.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad")
                ' The comparison is between strings under Option Compare Text, so it follows date
                ' order only when both dates share one fixed-width format. It is enforced only
                ' when Form_sanad_ha1a.TestControlDate is True.
                If set_data.date_roze < ds.Tables("sanad").Rows(0).Item(0).ToString() And Form_sanad_ha1a.TestControlDate = True Then
                    Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    dg_show()
                    Exit Function
                End If

                ' max(code_s) always returns exactly one row, so the Else branch is not reached in
                ' practice. When there is no voucher yet, NULL becomes Val("") = 0 and the new
                ' number is 1; after voucher 17 it is 18.
                da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad11")
                If ds.Tables("sanad11").Rows.Count > 0 Then
                    r1 = Val(ds.Tables("sanad11").Rows(0).Item(0).ToString()) + 1
                Else
                    r1 = 1
                End If

                Dim com1 As New SqlCommand
                com1.Connection = ClsFunction.setcon
                ' The header is saved with an empty description, taraz True and sabt_g False.
                ' sabt_m comes from SabtSanadN.
                com1.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            com1.Parameters.AddWithValue("@salmali", id_salmali)

                com1.Parameters.AddWithValue("@code_s", r1)
                com1.Parameters.AddWithValue("@date_s", set_data.date_roze)
                com1.Parameters.AddWithValue("@sharh", "")
                com1.Parameters.AddWithValue("@taraz", True)
                com1.Parameters.AddWithValue("@sabt_m", SabtSanadN)
                com1.Parameters.AddWithValue("@sabt_g", False)
                com1.Parameters.AddWithValue("@code_a", set_data.code_a)
                com1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                com1.Parameters.AddWithValue("@code_b", set_data.code_b)
                com1.Parameters.AddWithValue("@code_da", set_data.code_da)
                com1.Parameters.AddWithValue("@code_dy", set_data.code_dy)


                com1.ExecuteNonQuery()
            ' Atf is set to the new voucher number. The row is located by the same scope keys used
            ' for the insert.
            objDbfunctions.FunQry("update sanad1 set Atf='" & r1 & "'  where code_s='" & r1 & "' and salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

                ' r1 switches from holding the voucher number to holding the article counter,
                ' which restarts at 1 for a new voucher.
                code_s1 = r1
                r1 = 1
            Else
                ' For an existing voucher, test_sand must accept the selected voucher number
                ' before any articles are added.
                If test_sand(Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString()), "") = False Then
                    Exit Function

                End If
            End If

            Dim sharh_articl As String = "ثبت بودجه مصوب"
            ' tabile_arz scales the stored budget figures into posted amounts. It stays 1 when the
            ' sal_mali row is missing or TabileArgamBeMelion is not 0, 1 or 2.
            Dim tabile_arz As Integer = 1

            Dim dtTabile As New DataTable
            ' The setting is read with set_data.id_salmali and code_dy '0', whereas the other
            ' queries filter by id_salmali.
            dtTabile = objDbfunctions.FunQry(" select TabileArgamBeMelion from sal_mali where code='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0'", ClsFunction.DataType.DataTable)
            If dtTabile.Rows.Count > 0 Then
                ' Setting 0 multiplies by 1000, 1 by 1000000 and 2 by 1. For example, a stored 250
                ' with setting 0 is posted as 250000.
                If Val(dtTabile.Rows(0).Item(0).ToString()) = 0 Then tabile_arz = 1000
                If Val(dtTabile.Rows(0).Item(0).ToString()) = 1 Then tabile_arz = 1000000
                If Val(dtTabile.Rows(0).Item(0).ToString()) = 2 Then tabile_arz = 1
            End If

            Dim dt As New DataTable

            ' Only revenue rows with a positive mab_boje_m in group CodeGDaramad are read. They
            ' are ordered by the full code path, so article numbers follow that order.
            dt = objDbfunctions.FunQry(" select  code_g,code_k,code_m,code_t, code_t2,code_h_t2,name_t2,mab_boje_m from budje_pishnahadi_daramad_show where  mab_boje_m>0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0' and salmali=" & Val(id_salmali) & " and code_g='" & CodeGDaramad & "' order by code_g,code_k,code_m,code_t, code_t2 ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Each row has its own Try, so a failed insert is skipped silently. r1 is
                ' increased only after a successful ExecuteNonQuery, so no article number is lost.
                For i As Integer = 0 To dt.Rows.Count - 1
                    Try
                        Dim com1 As New SqlCommand
                        com1.Connection = ClsFunction.setcon
                        com1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                com1.Parameters.AddWithValue("@salmali", id_salmali)

                        com1.Parameters.AddWithValue("@code_s", code_s1)
                        com1.Parameters.AddWithValue("@r", r1)
                        ' Revenue articles are always booked under group 6, whatever code_g the
                        ' source row has. The same code_hasab result fills both code_h and
                        ' code_h_m.
                        com1.Parameters.AddWithValue("@code_h", Form_tarif_hasab.code_hasab(6, Val(dt.Rows(i).Item(1).ToString()), Val(dt.Rows(i).Item(2).ToString()), Val(dt.Rows(i).Item(3).ToString()), Val(dt.Rows(i).Item(4).ToString())))

                        com1.Parameters.AddWithValue("@code_g", 6)
                        com1.Parameters.AddWithValue("@code_k", Val(dt.Rows(i).Item(1).ToString()))
                        com1.Parameters.AddWithValue("@code_m", Val(dt.Rows(i).Item(2).ToString()))
                        com1.Parameters.AddWithValue("@code_t", Val(dt.Rows(i).Item(3).ToString()))
                        com1.Parameters.AddWithValue("@code_mh", 0)
                        com1.Parameters.AddWithValue("@sharh_articl", sharh_articl)

                        ' Revenue goes to the debit side (mab_bad) and the credit side is zero,
                        ' scaled by tabile_arz.
                        com1.Parameters.AddWithValue("@mab_bad", Val(dt.Rows(i).Item(7).ToString()) * tabile_arz)
                        com1.Parameters.AddWithValue("@mab_bas", 0)
                        com1.Parameters.AddWithValue("@code_h_m", Form_tarif_hasab.code_hasab(6, Val(dt.Rows(i).Item(1).ToString()), Val(dt.Rows(i).Item(2).ToString()), Val(dt.Rows(i).Item(3).ToString()), Val(dt.Rows(i).Item(4).ToString())))
                        com1.Parameters.AddWithValue("@sh_fish", "")

                        com1.Parameters.AddWithValue("@code_a", set_data.code_a)
                        com1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        com1.Parameters.AddWithValue("@code_b", set_data.code_b)
                        com1.Parameters.AddWithValue("@code_da", set_data.code_da)
                        com1.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                        com1.Parameters.AddWithValue("@code_t2", Val(dt.Rows(i).Item(4).ToString()))
                        com1.Parameters.AddWithValue("@code_goroh", 0)
                        com1.Parameters.AddWithValue("@code_zirgoroh", 0)
                        com1.Parameters.AddWithValue("@sh_atf", 0)
                        com1.Parameters.AddWithValue("@noe_atf", "ثبت بودجه مصوب")

                        com1.ExecuteNonQuery()

                        r1 = r1 + 1

                    Catch ex As Exception

                    End Try
                Next
            End If

            ' Expense rows are read from group '8' with a positive mab_mosavab. Their columns by
            ' position are: k, m, t, t2 at 1–4, code_zv at 6, and m1–m3 at 7–9, with the amount at
            ' 10.
            dt = objDbfunctions.FunQry(" SELECT        code_g, code_k, code_m, code_t, code_t2, code_gv, code_zv, code_m1, code_m2, code_m3, mab_mosavab " & _
                                       " FROM            budje_pishnahadi_hazinejariE where  mab_mosavab>0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0'  and salmali=" & Val(id_salmali) & " and code_g='8'" & _
                                       " order by code_g,code_k,code_m,code_t, code_t2, code_gv, code_zv, code_m1, code_m2, code_m3 ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    Try
                        Dim com1 As New SqlCommand
                        com1.Connection = ClsFunction.setcon
                        com1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@code_m1,@code_m2,@code_m3)"
                        com1.Parameters.AddWithValue("@salmali", id_salmali)
                com1.Parameters.AddWithValue("@code_s", code_s1)
                com1.Parameters.AddWithValue("@r", r1)
                        ' Expense articles are also posted under group 6, but with code_k shifted
                        ' by 3; a source code_k of 2 is posted as 5. The shifted value is used
                        ' both for code_h and for the stored code_k.
                        com1.Parameters.AddWithValue("@code_h", Form_tarif_hasab.code_hasab(6, Val(dt.Rows(i).Item(1).ToString()) + 3, Val(dt.Rows(i).Item(2).ToString()), Val(dt.Rows(i).Item(3).ToString()), Val(dt.Rows(i).Item(4).ToString())))

                        com1.Parameters.AddWithValue("@code_g", 6)
                        com1.Parameters.AddWithValue("@code_k", Val(dt.Rows(i).Item(1).ToString()) + 3)
                        com1.Parameters.AddWithValue("@code_m", Val(dt.Rows(i).Item(2).ToString()))
                        com1.Parameters.AddWithValue("@code_t", Val(dt.Rows(i).Item(3).ToString()))
                        Dim code_mh As String
                        ' code_mh is taken from zirgroh_vabaste for group '28', keyed by the row's
                        ' code_zv and m1–m3. It is trimmed so that it can be appended to the
                        ' account code.
                        code_mh = objDbfunctions.FunQry("select code_boje  from zirgroh_vabaste  where  code_groh='28' and code_m='" & Val(dt.Rows(i).Item(6).ToString()) & "' and code_m1='" & Val(dt.Rows(i).Item(7).ToString()) & "' and code_m2='" & Val(dt.Rows(i).Item(8).ToString()) & "' and code_m3='" & Val(dt.Rows(i).Item(9).ToString()) & "' and  salmali='" & id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim()

                        com1.Parameters.AddWithValue("@code_mh", code_mh)
                        com1.Parameters.AddWithValue("@sharh_articl", sharh_articl)

                        com1.Parameters.AddWithValue("@mab_bad", 0)
                        ' Expenses go to the credit side (mab_bas) with the same tabile_arz
                        ' scaling as revenue.
                        com1.Parameters.AddWithValue("@mab_bas", Val(dt.Rows(i).Item(10).ToString()) * tabile_arz)
                        ' code_h_m is the trimmed account code followed by code_mh. For example,
                        ' code "60501" with code_mh "12" gives "6050112".
                        com1.Parameters.AddWithValue("@code_h_m", Form_tarif_hasab.code_hasab(6, Val(dt.Rows(i).Item(1).ToString()) + 3, Val(dt.Rows(i).Item(2).ToString()), Val(dt.Rows(i).Item(3).ToString()), Val(dt.Rows(i).Item(4).ToString())).ToString.Trim() & code_mh)
                        com1.Parameters.AddWithValue("@sh_fish", "")

                        com1.Parameters.AddWithValue("@code_a", set_data.code_a)
                        com1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        com1.Parameters.AddWithValue("@code_b", set_data.code_b)
                        com1.Parameters.AddWithValue("@code_da", set_data.code_da)
                        com1.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                        com1.Parameters.AddWithValue("@code_t2", Val(dt.Rows(i).Item(4).ToString()))
                        com1.Parameters.AddWithValue("@code_goroh", 28)
                        ' code_goroh is fixed at 28 to match the zirgroh_vabaste lookup, and
                        ' code_zirgoroh carries the row's code_zv.
                        com1.Parameters.AddWithValue("@code_zirgoroh", Val(dt.Rows(i).Item(6).ToString()))
                        com1.Parameters.AddWithValue("@sh_atf", 0)
                        com1.Parameters.AddWithValue("@noe_atf", "ثبت بودجه مصوب")
                        com1.Parameters.AddWithValue("@code_m1", Val(dt.Rows(i).Item(7).ToString()))
                        com1.Parameters.AddWithValue("@code_m2", Val(dt.Rows(i).Item(8).ToString()))
                        com1.Parameters.AddWithValue("@code_m3", Val(dt.Rows(i).Item(9).ToString()))

                        com1.ExecuteNonQuery()

                        r1 = r1 + 1

                    Catch ex As Exception

                    End Try
                Next
            End If

            Dim mab_tam As Double = 0

            dt = New DataTable
            ' Eight rounded aggregates are computed over budget_masaref rows with Id 4–6 or -2,
            ' but only MabMsd is used below. MabMsd is the part of MabMs outside darsadmd: MabMs
            ' 1000 with darsadmd 30 gives round(1000*70/100) = 700.
            dt = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth, " & _
                                 " round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd " & _
                                "   from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and " & _
                                "  salmali='" & id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                mab_tam = Val(dt.Rows(0).Item("MabMsd").ToString())
            End If
            ' The extra article is written only when that remainder is positive; zero or a missing
            ' value adds nothing.
            If mab_tam > 0 Then
                dt = objDbfunctions.FunQry("select name_m from moein_hasab  where code_g=6 and code_k=6 and code_m=25 and  salmali='" & id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    ' Ledger account 6/6/25 is created with code_h '606025' if it does not yet
                    ' exist in this scope, so the article below always references an existing
                    ' account.
                    objDbfunctions.FunQry("insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values('" & id_salmali & "' ,6,6,25,N'تعهدات قطعی سنواتی',N'بدون ماهيت',N'0',N'606025','','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','')", ClsFunction.DataType.DataTable)

                End If
                Try

                    Dim com1 As New SqlCommand
                    com1.Connection = ClsFunction.setcon
                    com1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@code_m1,@code_m2,@code_m3)"
                    com1.Parameters.AddWithValue("@salmali", id_salmali)
                    com1.Parameters.AddWithValue("@code_s", code_s1)
                    com1.Parameters.AddWithValue("@r", r1)

                    com1.Parameters.AddWithValue("@code_h", "606025")
                    com1.Parameters.AddWithValue("@code_g", 6)
                    com1.Parameters.AddWithValue("@code_k", 6)
                    com1.Parameters.AddWithValue("@code_m", 25)

                    com1.Parameters.AddWithValue("@code_t", 0)
                    com1.Parameters.AddWithValue("@code_mh", 0)
                    com1.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                    com1.Parameters.AddWithValue("@mab_bad", 0)
                    ' The remainder is credited to account 606025 with the same tabile_arz scaling
                    ' as the other articles. An insert failure here is swallowed like the per-row
                    ' ones.
                    com1.Parameters.AddWithValue("@mab_bas", mab_tam * tabile_arz)

                    com1.Parameters.AddWithValue("@code_h_m", "606025")
                    com1.Parameters.AddWithValue("@sh_fish", "")

                    com1.Parameters.AddWithValue("@code_a", set_data.code_a)
                    com1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    com1.Parameters.AddWithValue("@code_b", set_data.code_b)
                    com1.Parameters.AddWithValue("@code_da", set_data.code_da)
                    com1.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    com1.Parameters.AddWithValue("@code_t2", 0)
                    com1.Parameters.AddWithValue("@code_goroh", 0)
                    com1.Parameters.AddWithValue("@code_zirgoroh", 0)
                    com1.Parameters.AddWithValue("@sh_atf", 0)
                    com1.Parameters.AddWithValue("@noe_atf", "ثبت بودجه مصوب")
                    com1.Parameters.AddWithValue("@code_m1", 0)
                    com1.Parameters.AddWithValue("@code_m2", 0)
                    com1.Parameters.AddWithValue("@code_m3", 0)
                    com1.ExecuteNonQuery()
                    r1 = r1 + 1
                Catch ex As Exception

                End Try

            End If


            ds = Nothing
            ' True is reached only after the header and every article loop have run. Individual
            ' article inserts may still have been skipped by their own Catch blocks.
            sabt_Form_Budget_Khartablebodje = True
        Catch ex As Exception

        End Try
    End Function
End Class
