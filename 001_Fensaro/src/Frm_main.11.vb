' Gathers event handlers of the main form that act on the database through the shared connection
' con and objDbfunctions, with Option Compare Text making string comparisons in this file
' case-insensitive. One handler walks every cheque range in dasta_chek and adds a moror_dasta_chek
' row for each missing number, using ChekRegisterQuery to bind the shared key parameters for both
' of its lookups. Another runs a fixed, ordered series of SQL statements that brings
' sanad2markazhazine and the code_m columns of sanad2 into line with each other and with
' zirgroh_vabaste, using one filter when set_narmafzar.NoeMali is 1 and another when it is 3.
' ButtonX13_Click fills the shared calriro settings, shows a calriro form modally while this form
' is hidden, and resets the settings afterwards. The remaining handlers start the calculator or
' open SplashScreen11 with a noe value.
Option Compare Text

Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each dasta_chek row, the loop visits every number from sh_sh to sh_pa inclusive and
    ''' inserts only the numbers not yet in moror_dasta_chek under the same key columns. For
    ''' example, with sh_sh 100, sh_pa 102, only 101 present and max r 5, it inserts 100 with r 6
    ''' and then 102 with r 7, because max(r) is read again before each insert. Numbers already
    ''' present are skipped, so running it again adds nothing new.
    ''' </summary>
    Private Sub آپدیتدستهچکToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles آپدیتدستهچکToolStripMenuItem.Click

        Dim dtsetup As New DataTable
        Dim dts As New DataTable
        dtsetup = objDbfunctions.FunQry("" &
" SELECT        salmali, code_g, code_k, code_m, code_t, code_h, name_h, code_dasta, name_dasta, sh_sh, sh_pa, tadad, code_a, code_sh, code_b, code_da, code_dy, code_t2, PishnahadChek " &
" FROM            dasta_chek " _
            , ClsFunction.DataType.DataTable)
        ' With no setup rows the handler returns before the final "ok" message.
        If dtsetup.Rows.Count < 1 Then Exit Sub
        Dim i As Double = 0
        Dim max_r As Double
        Dim k As Double = 0
        ' Val turns non-numeric or empty sh_sh and sh_pa text into 0, and when sh_pa is below
        ' sh_sh the inner loop body never runs.
        For i = 0 To dtsetup.Rows.Count - 1

            Dim sh_aval As Double = Val(dtsetup.Rows(i).Item("sh_sh").ToString)
            Dim sh_akhar As Double = Val(dtsetup.Rows(i).Item("sh_pa").ToString)

            For k = sh_aval To sh_akhar

                ' The existence check binds the number as text from k.ToString, while the insert
                ' below binds k itself.
                dts = ChekRegisterQuery("" &
" SELECT r FROM moror_dasta_chek where code_d=@code_d and  sh_chek=@sh_chek and   code_gb=@code_gb and code_kb=@code_kb and code_mb=@code_mb  and code_tb=@code_tb    and code_t2b=@code_t2b   and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy" _
      , dtsetup.Rows(i), k.ToString.Trim)

                If dts.Rows.Count < 1 Then

                    ' Nothing is passed for shChek, so @sh_chek is not added; this query has no
                    ' such placeholder.
                    Dim dtmax As DataTable = ChekRegisterQuery("" &
" SELECT max(r) FROM moror_dasta_chek where  code_d=@code_d and  code_gb=@code_gb and code_kb=@code_kb and code_mb=@code_mb  and code_tb=@code_tb    and code_t2b=@code_t2b   and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy" _
     , dtsetup.Rows(i), Nothing)
                    ' max(r) without GROUP BY returns one row even when nothing matches, and then
                    ' its NULL value becomes 0 through Val, so the first number of a key gets r 1.
                    If dtmax.Rows.Count > 0 Then
                        max_r = Val(dtmax.Rows(0).Item(0).ToString)
                    Else
                        max_r = 0
                    End If
                    ' The insert copies setup columns into moror_dasta_chek columns that carry a b
                    ' suffix (code_h to code_hb, code_g to code_gb, and so on), the same mapping
                    ' ChekRegisterQuery uses for its lookups.
                    Dim cm As New SqlCommand

                    cm.Connection = con
                    cm.CommandText = "insert into moror_dasta_chek(code_hb,name_hb,code_gb,code_kb,code_mb,code_tb,code_t2b,code_d,name_d,sh_chek,salmali,r,code_a,code_sh,code_b,code_da,code_dy)values(@code_hb,@name_hb,@code_gb,@code_kb,@code_mb,@code_tb,@code_t2b,@code_d,@name_d,@sh_chek,@salmali,@r,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                    cm.Parameters.AddWithValue("@code_hb", dtsetup.Rows(i).Item("code_h").ToString.Trim)
                    cm.Parameters.AddWithValue("@name_hb", dtsetup.Rows(i).Item("name_h").ToString.Trim)

                    cm.Parameters.AddWithValue("@code_gb", dtsetup.Rows(i).Item("code_g").ToString.Trim)
                    cm.Parameters.AddWithValue("@code_kb", dtsetup.Rows(i).Item("code_k").ToString.Trim)
                    cm.Parameters.AddWithValue("@code_mb", dtsetup.Rows(i).Item("code_m").ToString.Trim)
                    cm.Parameters.AddWithValue("@code_tb", dtsetup.Rows(i).Item("code_t").ToString.Trim)
                    cm.Parameters.AddWithValue("@code_t2b", dtsetup.Rows(i).Item("code_t2").ToString.Trim)
                    cm.Parameters.AddWithValue("@code_d", dtsetup.Rows(i).Item("code_dasta").ToString.Trim)
                    cm.Parameters.AddWithValue("@name_d", dtsetup.Rows(i).Item("name_dasta").ToString.Trim)

                    cm.Parameters.AddWithValue("@sh_chek", k)
                    cm.Parameters.AddWithValue("@salmali", dtsetup.Rows(i).Item("salmali").ToString.Trim)
                    ' r is one more than the current maximum for this key, so numbers inserted in
                    ' one run get consecutive values in ascending cheque order.
                    cm.Parameters.AddWithValue("@r", max_r + 1)

                    cm.Parameters.AddWithValue("@code_a", dtsetup.Rows(i).Item("code_a").ToString.Trim)
                    cm.Parameters.AddWithValue("@code_sh", dtsetup.Rows(i).Item("code_sh").ToString.Trim)
                    cm.Parameters.AddWithValue("@code_b", dtsetup.Rows(i).Item("code_b").ToString.Trim)
                    cm.Parameters.AddWithValue("@code_da", dtsetup.Rows(i).Item("code_da").ToString.Trim)
                    cm.Parameters.AddWithValue("@code_dy", dtsetup.Rows(i).Item("code_dy").ToString.Trim)


                    ' An insert that throws is ignored and the loop moves on to the next number,
                    ' so the final message appears either way.
                    Try
                        cm.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                End If

            Next
        Next

        MessageBox.Show("ok")
    End Sub

    Private Function ChekRegisterQuery(sql As String, row As DataRow, shChek As String) As DataTable
        Dim dt As New DataTable
        Using cmd As New SqlCommand(sql, con)
            cmd.Parameters.AddWithValue("@code_d", row.Item("code_dasta").ToString.Trim)
            If shChek IsNot Nothing Then cmd.Parameters.AddWithValue("@sh_chek", shChek)
            cmd.Parameters.AddWithValue("@code_gb", row.Item("code_g").ToString.Trim)
            cmd.Parameters.AddWithValue("@code_kb", row.Item("code_k").ToString.Trim)
            cmd.Parameters.AddWithValue("@code_mb", row.Item("code_m").ToString.Trim)
            cmd.Parameters.AddWithValue("@code_tb", row.Item("code_t").ToString.Trim)
            cmd.Parameters.AddWithValue("@code_t2b", row.Item("code_t2").ToString.Trim)
            cmd.Parameters.AddWithValue("@salmali", row.Item("salmali").ToString.Trim)
            cmd.Parameters.AddWithValue("@code_a", row.Item("code_a").ToString.Trim)
            cmd.Parameters.AddWithValue("@code_sh", row.Item("code_sh").ToString.Trim)
            cmd.Parameters.AddWithValue("@code_b", row.Item("code_b").ToString.Trim)
            cmd.Parameters.AddWithValue("@code_da", row.Item("code_da").ToString.Trim)
            cmd.Parameters.AddWithValue("@code_dy", row.Item("code_dy").ToString.Trim)
            ' The command and adapter are disposed when the Using blocks end; con itself is left
            ' to its owner.
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    Private Sub ماشینحسابToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ماشینحسابToolStripMenuItem.Click
        ' Shell starts calc.exe with focus and returns without waiting for it to close.
        Shell("calc.exe", AppWinStyle.NormalFocus)
    End Sub

    Private Sub آپدیتحداقلحقوقToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles آپدیتحداقلحقوقToolStripMenuItem.Click
        If set_narmafzar.NoeMali = 3 Then

        End If
    End Sub

    ''' <summary>
    ''' Bak runs before any statement, then the whole sequence for NoeMali 1 or 3 runs, each
    ''' statement through FunQry with the DataTable type even for updates and deletes. Any other
    ''' NoeMali value runs no statement but still shows the closing message. The order matters:
    ''' amounts are corrected first, stale rows are removed, the code_m columns of sanad2 are fixed,
    ''' and only then are missing rows inserted with those fixed codes.
    ''' </summary>
    Private Sub آپدیتشهرداریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles آپدیتشهرداریToolStripMenuItem.Click
        Bak()
        Dim strquery As String
        If set_narmafzar.NoeMali = 1 Then
            strquery = ""

            ' Sets mab on every sanad2markazhazine row of a salmali, code_s, r key to the debit
            ' mab_bad of the matching sanad2 line (code_g 8, code_goroh 8, mab_bad above 0) when
            ' the rows' mab sum differs from it; for example, rows 200 and 250 (sum 450) against
            ' mab_bad 500 both become 500. When the subquery finds nothing, isnull keeps the old
            ' mab.
            strquery = " update sanad2markazhazine set mab=isnull((SELECT       mab_bad"


            strquery += " FROM            sanad2 as a "
            strquery += " WHERE    a.salmali=sanad2markazhazine.salmali and a.code_s=sanad2markazhazine.code_s and a.r=sanad2markazhazine.r and     (code_g = 8) AND (code_goroh = 8) AND (mab_bad > 0)"
            strquery += " and mab_bad >0 and mab_bad not in (select sum( mab) from   sanad2markazhazine as b where a.salmali=salmali and a.code_s=code_s and a.r=r)),mab)"

            objDbfunctions.FunQry(strquery, ClsFunction.DataType.DataTable)

            ' Same step for the credit side: mab_bas is stored negated and compared with the
            ' negated sum of mab.
            strquery = " update sanad2markazhazine set mab=isnull((SELECT   -1*    mab_bas"
            strquery += " FROM            sanad2 as a"

            strquery += " WHERE    a.salmali=sanad2markazhazine.salmali and a.code_s=sanad2markazhazine.code_s and a.r=sanad2markazhazine.r and     (code_g = 8) AND (code_goroh = 8) AND (mab_bas > 0)"
            strquery += " and mab_bas >0 and mab_bas not in (select sum(- mab) from   sanad2markazhazine as b where a.salmali=salmali and a.code_s=code_s and a.r=r)),mab)"
            objDbfunctions.FunQry(strquery, ClsFunction.DataType.DataTable)

            ' Deletes distribution rows whose salmali, code_s and r no longer match any sanad2
            ' line.
            strquery = " delete"

            strquery += " FROM            sanad2markazhazine"
            strquery += " WHERE       "
            strquery += " code_s not in (select  code_s from   sanad2 where sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r)"
            objDbfunctions.FunQry(strquery, ClsFunction.DataType.DataTable)
            ' Deletes distribution rows whose matching sanad2 line has a code_g other than 8.
            strquery = "  delete   "
            strquery += " FROM            sanad2markazhazine "
            strquery += " WHERE       "
            strquery += "  code_s  in (select  code_s from   sanad2 where  code_g<>8 and  sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r)"
            objDbfunctions.FunQry(strquery, ClsFunction.DataType.DataTable)

            ' The += appends to the previous delete text, so this batch runs that delete again
            ' before the code_m3 delete.
            strquery += " delete"

            strquery += " FROM            sanad2markazhazine  "
            strquery += " WHERE       "
            ' Deletes rows whose code_m1, code_m2, code_m3 combination is not listed in
            ' zirgroh_vabaste for their salmali, group and subgroup with code_m2 above 0.
            strquery += "  code_m3 not in (select  code_m3 from   zirgroh_vabaste where sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_goroh=code_groh and sanad2markazhazine.code_zirgoroh=code_m  and sanad2markazhazine.code_m1=code_m1   and sanad2markazhazine.code_m2=code_m2   and sanad2markazhazine.code_m3=code_m3 and code_m2>0 )"
            objDbfunctions.FunQry(strquery, ClsFunction.DataType.DataTable)

            ' Again deletes rows tied to a sanad2 line with code_g other than 8, here through an
            ' IN on code_s with the correlated r check.
            strquery = " delete  from sanad2markazhazine where code_s in("

            strquery += " SELECT     code_s"

            strquery += " FROM            sanad2 as a"

            strquery += " WHERE       sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r  and   (code_g <> 8)  "
            strquery += "  and r  in (select r from   sanad2markazhazine as b where a.salmali=salmali and a.code_s=code_s and a.r=r) )"
            objDbfunctions.FunQry(strquery, ClsFunction.DataType.DataTable)

            ' For code_goroh 8 lines whose current code_m combination is not valid in
            ' zirgroh_vabaste, each of code_m1, code_m2 and code_m3 is taken from a
            ' zirgroh_vabaste row matched on code_mh to code_boje, salmali, group and subgroup,
            ' keeping the old value when none exists. top(1) has no ORDER BY, so with several
            ' matches which row supplies the value is not fixed.
            strquery = " update             sanad2 set  code_m1=isnull((select  top(1) code_m1 from   zirgroh_vabaste where sanad2.code_mh=code_boje and sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m1>0),code_m1)"
            strquery += " ,code_m2=isnull((select  top(1) code_m2 from   zirgroh_vabaste where  sanad2.code_mh=code_boje and  sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m2>0),code_m2)"

            strquery += "   ,code_m3=isnull((select  top(1) code_m3 from   zirgroh_vabaste where  sanad2.code_mh=code_boje and  sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m3>0),code_m3)"

            strquery += " WHERE       "
            strquery += " code_goroh=8 and   code_m3 not in (select  code_m3 from   zirgroh_vabaste where sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m  and sanad2.code_m1=code_m1   and sanad2.code_m2=code_m2   and sanad2.code_m3=code_m3 and code_m2>0 )"
            objDbfunctions.FunQry(strquery, ClsFunction.DataType.DataTable)

            ' Inserts a debit row for each code_goroh 8 line with mab_bad above 0 that has no
            ' distribution row with the same keys and codes. With no column list, the selected
            ' columns must follow the column order of sanad2markazhazine.
            strquery = " insert into  sanad2markazhazine SELECT    salmali, code_s, r, code_a, code_sh, code_b, code_da, code_dy, code_goroh, code_zirgoroh, mab_bad as  mab, code_m1, code_m2, code_m3"

            strquery += " FROM            sanad2 as a"

            strquery += " WHERE       "
            strquery += " mab_bad >0 and code_goroh=8 and   code_m3 not in (select  code_m3 from   sanad2markazhazine where a.salmali=salmali and a.code_goroh=code_goroh and a.code_zirgoroh=code_zirgoroh  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3  and a.code_s=code_s and a.r=r )"
            objDbfunctions.FunQry(strquery, ClsFunction.DataType.DataTable)
            ' Credit lines are inserted the same way, with mab_bas stored as a negative mab.
            strquery = "  insert into  sanad2markazhazine SELECT    salmali, code_s, r, code_a, code_sh, code_b, code_da, code_dy, code_goroh, code_zirgoroh,- mab_bas as  mab, code_m1, code_m2, code_m3"

            strquery += " FROM            sanad2 as a"

            strquery += " WHERE       "
            strquery += "  mab_bas >0 and code_goroh=8 and   code_m3 not in (select  code_m3 from   sanad2markazhazine where a.salmali=salmali and a.code_goroh=code_goroh and a.code_zirgoroh=code_zirgoroh  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3  and a.code_s=code_s and a.r=r )"
            objDbfunctions.FunQry(strquery, ClsFunction.DataType.DataTable)

            ' Clears the code_m columns of sanad2 lines outside code_g 8 that still carry a
            ' code_m1.
            strquery = " update           sanad2 set code_m1=0,code_m2=0,code_m3=0"
            strquery += " WHERE       "
            strquery += "  code_g<>8 and  code_m1>0"
            objDbfunctions.FunQry(strquery, ClsFunction.DataType.DataTable)

        End If
        ' Repeats the NoeMali 1 sequence step for step, but the account filter is code_g 7 with
        ' code_k above 1 instead of code_g 8, and the correlations also match code_dy and code_da.
        If set_narmafzar.NoeMali = 3 Then

            Dim strquery2 As String

            strquery2 = ""

            strquery2 = " update sanad2markazhazine set mab=isnull((SELECT       mab_bad"


            strquery2 += " FROM            sanad2 as a "
            ' Example with the new filter: a line with code_g 7 and code_k 1 is excluded, while
            ' code_k 2 qualifies.
            strquery2 += " WHERE   a.code_dy=sanad2markazhazine.code_dy and  a.code_da=sanad2markazhazine.code_da and   a.salmali=sanad2markazhazine.salmali and a.code_s=sanad2markazhazine.code_s and a.r=sanad2markazhazine.r and     (code_g = 7 and code_k>1) AND (code_goroh = 8) AND (mab_bad > 0)"
            strquery2 += " and mab_bad >0 and mab_bad not in (select sum( mab) from   sanad2markazhazine as b where   a.code_dy=code_dy and  a.code_da=code_da and   a.salmali=salmali and a.code_s=code_s and a.r=r)),mab)"

            objDbfunctions.FunQry(strquery2, ClsFunction.DataType.DataTable)

            strquery2 = " update sanad2markazhazine set mab=isnull((SELECT   -1*    mab_bas"
            strquery2 += " FROM            sanad2 as a"

            strquery2 += " WHERE     a.code_dy=sanad2markazhazine.code_dy and  a.code_da=sanad2markazhazine.code_da and   a.salmali=sanad2markazhazine.salmali and a.code_s=sanad2markazhazine.code_s and a.r=sanad2markazhazine.r and     (code_g = 7 and code_k>1) AND (code_goroh = 8) AND (mab_bas > 0)"
            strquery2 += " and mab_bas >0 and mab_bas not in (select sum(- mab) from   sanad2markazhazine as b where  a.code_dy=code_dy and  a.code_da=code_da and a.salmali=salmali and a.code_s=code_s and a.r=r)),mab)"
            objDbfunctions.FunQry(strquery2, ClsFunction.DataType.DataTable)

            strquery2 = " delete"

            strquery2 += " FROM            sanad2markazhazine"
            strquery2 += " WHERE       "
            strquery2 += " code_s not in (select  code_s from   sanad2 where   sanad2markazhazine.code_dy=code_dy and  sanad2markazhazine.code_da=code_da and  sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r)"
            objDbfunctions.FunQry(strquery2, ClsFunction.DataType.DataTable)

            strquery2 = "  delete   "

            strquery2 += " FROM            sanad2markazhazine "
            strquery2 += " WHERE       "
            strquery2 += "  code_s  in (select  code_s from   sanad2 where  not(code_g = 7 and code_k>1) and   sanad2markazhazine.code_dy=code_dy and  sanad2markazhazine.code_da=code_da and sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r)"
            objDbfunctions.FunQry(strquery2, ClsFunction.DataType.DataTable)

            ' As in the first branch, += appends this delete to the previous delete text, so that
            ' delete runs again first.
            strquery2 += " delete"

            strquery2 += " FROM            sanad2markazhazine  "
            strquery2 += " WHERE       "
            strquery2 += "  code_m3 not in (select  code_m3 from   zirgroh_vabaste where   code_dy=sanad2markazhazine.code_dy and  code_da=sanad2markazhazine.code_da and  sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_goroh=code_groh and sanad2markazhazine.code_zirgoroh=code_m  and sanad2markazhazine.code_m1=code_m1   and sanad2markazhazine.code_m2=code_m2   and sanad2markazhazine.code_m3=code_m3 and code_m2>0 )"
            objDbfunctions.FunQry(strquery2, ClsFunction.DataType.DataTable)

            ' not(code_g = 7 and code_k>1) is the complement of the filter used by the updates
            ' above, so lines outside the filter lose their distribution rows.
            strquery2 = " delete  from sanad2markazhazine where code_s in("

            strquery2 += " SELECT     code_s"

            strquery2 += " FROM            sanad2 as a"

            strquery2 += " WHERE        code_dy=sanad2markazhazine.code_dy and  code_da=sanad2markazhazine.code_da and   sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r  and   not(code_g = 7 and code_k>1)  "
            strquery2 += "  and r  in (select r from   sanad2markazhazine as b where   a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali and a.code_s=code_s and a.r=r) )"
            objDbfunctions.FunQry(strquery2, ClsFunction.DataType.DataTable)


            strquery2 = " update             sanad2 set  code_m1=isnull((select  top(1) code_m1 from   zirgroh_vabaste where   sanad2.code_dy=code_dy and  sanad2.code_da=code_da and   sanad2.code_mh=code_boje and sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m1>0),code_m1)"
            strquery2 += " ,code_m2=isnull((select  top(1) code_m2 from   zirgroh_vabaste where    sanad2.code_dy=code_dy and  sanad2.code_da=code_da and   sanad2.code_mh=code_boje and  sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m2>0),code_m2)"

            strquery2 += "   ,code_m3=isnull((select  top(1) code_m3 from   zirgroh_vabaste where    sanad2.code_dy=code_dy and  sanad2.code_da=code_da and   sanad2.code_mh=code_boje and  sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m3>0),code_m3)"

            strquery2 += " WHERE       "
            strquery2 += " code_goroh=8 and   code_m3 not in (select  code_m3 from   zirgroh_vabaste where   sanad2.code_dy=code_dy and  sanad2.code_da=code_da and   sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m  and sanad2.code_m1=code_m1   and sanad2.code_m2=code_m2   and sanad2.code_m3=code_m3 and code_m2>0 )"
            objDbfunctions.FunQry(strquery2, ClsFunction.DataType.DataTable)

            strquery2 = " insert into  sanad2markazhazine SELECT    salmali, code_s, r, code_a, code_sh, code_b, code_da, code_dy, code_goroh, code_zirgoroh, mab_bad as  mab, code_m1, code_m2, code_m3"

            strquery2 += " FROM            sanad2 as a"

            strquery2 += " WHERE       "
            strquery2 += " mab_bad >0 and code_goroh=8 and   code_m3 not in (select  code_m3 from   sanad2markazhazine where   a.code_dy=code_dy and  a.code_da=code_da and   a.salmali=salmali and a.code_goroh=code_goroh and a.code_zirgoroh=code_zirgoroh  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3  and a.code_s=code_s and a.r=r )"
            objDbfunctions.FunQry(strquery2, ClsFunction.DataType.DataTable)
            strquery2 = "  insert into  sanad2markazhazine SELECT    salmali, code_s, r, code_a, code_sh, code_b, code_da, code_dy, code_goroh, code_zirgoroh,- mab_bas as  mab, code_m1, code_m2, code_m3"

            strquery2 += " FROM            sanad2 as a"

            strquery2 += " WHERE       "
            strquery2 += "  mab_bas >0 and code_goroh=8 and   code_m3 not in (select  code_m3 from   sanad2markazhazine where   a.code_dy=code_dy and  a.code_da=code_da and   a.salmali=salmali and a.code_goroh=code_goroh and a.code_zirgoroh=code_zirgoroh  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3  and a.code_s=code_s and a.r=r )"
            objDbfunctions.FunQry(strquery2, ClsFunction.DataType.DataTable)

            ' Lines outside the code_g 7, code_k above 1 filter have their code_m columns reset to
            ' 0.
            strquery2 = " update           sanad2 set code_m1=0,code_m2=0,code_m3=0"
            strquery2 += " WHERE       "
            strquery2 += "  not(code_g = 7 and code_k>1) and  code_m1>0"
            objDbfunctions.FunQry(strquery2, ClsFunction.DataType.DataTable)

        End If

        ' The message appears for any NoeMali value, including when no statement ran.
        MessageBox.Show("آپدیت انجام شد")
    End Sub

    ''' <summary>
    ''' Opens the financial accounting module for the selected company. It returns without any
    ''' message if calriro.exe is missing from the buffer folder or SystemKh is off. It shows
    ''' an error if no company is selected (id_shercat 0) or the company row with a non-empty
    ''' SystemKh is not found.
    ''' </summary>
    Private Sub ButtonX13_Click(sender As Object, e As EventArgs) Handles ButtonX13.Click

        ' fm starts as a plain Form so the Catch block can dispose it even if the failure comes
        ' before the calriro form is built.
        Dim fm As New Form

        Dim sys_database As String

        Try
            If Not File.Exists(Frm_vorod.buffer + "\calriro.exe") Then

                Exit Sub
            End If

            If set_narmafzar.SystemKh = False Then

                Exit Sub
            End If

            If id_shercat = 0 Then

                Pmsgbox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
            Dim dtshercat As New DataTable
            ' Only the first row is used later, for database_name; the row must also have a
            ' SystemKh that is not empty.
            dtshercat = objDbfunctions.FunQry_Sys(" select database_name,name,DataKh from shercat where SystemKh<>'' and id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            If dtshercat.Rows.Count < 1 Then

                Pmsgbox.ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            ' These calriro settings are filled in before the form is constructed and shown.
            ' NameSalmali is cleared here, so it stays empty when no fiscal year is found below.
            calriro.set_narmafzar.NoeVorod = 1

            calriro.set_data.NameSalmali = ""
            ' dt_show runs before the font name and size are read from that form's controls.
            Frm_tanzimat.dt_show()

            calriro.rep_set.NameFont = Frm_tanzimat.cc1.Text.Trim
            ' Val turns text that is not numeric into a font size of 0.
            calriro.rep_set.SizeFont = Val(Frm_tanzimat.N1.Text.Trim)
            calriro.set_narmafzar.NoeMali = set_narmafzar.NoeMali
            calriro.set_narmafzar.system_daryaft = set_narmafzar.system_daryaft
            calriro.set_narmafzar.system_daramad = set_narmafzar.system_daramad

            fm = New calriro.Form_Main_mali_a1
            ' The form receives the connection string of con through its Tag.
            fm.Tag = con.ConnectionString


            calriro.set_data.user_pas = user_pas
            calriro.set_data.user_name = user_name
            calriro.set_data.user_name_sys = user_name_sys
            calriro.set_data.sting1 = Frm_vorod.sting1
            calriro.set_data.id_shercat = id_shercat
            calriro.set_data.buffer = Frm_vorod.buffer
            calriro.set_data.DatabaseName = Trim(dtshercat.Rows(0)("database_name").ToString)
            calriro.set_data.name_karbar = "کاربر : " & Trim(Frm_vorod.t2.Text)
            name_shercat = Trim(ToolStripStatusLabel19.Text)
            calriro.set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
            calriro.set_data.code = Val(Frm_vorod.t1.Text)
            ' The text is passed through Encryptor.EncryptText with a fixed key, so the encrypted
            ' form is what gets handed over.
            calriro.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "alid")
            calriro.set_data.demo = demo
            calriro.set_data.takkarbar = takkarbar


            ' The first four characters of the converted dRemoteDate are compared below with the
            ' first four characters of sal_mali.shoro.
            sys_database = Mid(MiladiToShamsi.Tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)


            Dim dts As New DataTable
            ' Picks the sal_mali row with the latest payan among rows whose shoro starts with that
            ' prefix and whose code_a, code_sh, code_b, code_da and code_dy are all '0'. If none
            ' exists, the fallback drops the prefix and takes the latest payan overall.
            dts = objDbfunctions.FunQry("SELECT code,name,payan  FROM sal_mali where payan=( SELECT max(payan)  FROM sal_mali    where substring(shoro,1,4)='" & sys_database & "' and   code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  )    and  code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'    ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count < 1 Then


                dts = objDbfunctions.FunQry("SELECT code,name,payan  FROM sal_mali where payan=( SELECT max(payan)  FROM sal_mali    where    code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'   )    and  code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'    ", ClsFunction.DataType.DataTable)

            End If
            If dts.Rows.Count > 0 Then

                ' Item(1) is the name column; with no row found, NameSalmali stays as cleared
                ' earlier.
                calriro.set_data.NameSalmali = "سال مالی :" & Trim(dts.Rows(0).Item(1).ToString)
            End If

            ' code_dy is "1" only while the calriro form is open; both the normal path and the
            ' error path set it back to "0".
            calriro.set_data.code_dy = "1"

            Me.Visible = False


            ' ShowDialog blocks until the calriro form closes, and this form stays hidden until
            ' then.
            fm.ShowDialog()
            fm.Dispose()

            calriro.set_data.code_dy = "0"
            calriro.set_narmafzar.NoeVorod = 0
            Me.Visible = True
        Catch ex As Exception
            ' Cleanup runs only when the form was already hidden, meaning the exception came after
            ' the form was about to be shown; earlier failures just show the message with the
            ' settings left as they were.
            If Not Me.Visible Then
                fm.Dispose()
                calriro.set_data.code_dy = "0"
                calriro.set_narmafzar.NoeVorod = 0
                Me.Visible = True
            End If
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ارسالبهسامانهدهیاریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ارسالبهسامانهدهیاریToolStripMenuItem.Click
        ' Each of these menu items differs only in the noe value (5, 6 or 10) assigned before
        ' SplashScreen11 opens as a modal dialog.
        SplashScreen11.noe = 5
        SplashScreen11.ShowDialog()
    End Sub

    Private Sub ارسالبهسامانهاردبیلToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ارسالبهسامانهاردبیلToolStripMenuItem1.Click
        SplashScreen11.noe = 6
        SplashScreen11.ShowDialog()

    End Sub

    Private Sub ارسالشهرداریآذربایجانشرقیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ارسالشهرداریآذربایجانشرقیToolStripMenuItem.Click
        SplashScreen11.noe = 10
        SplashScreen11.ShowDialog()

    End Sub
End Class
