' Posts an asset-receipt voucher. sabt_Form_GabzAmval either adds lines to the voucher selected in
' DataGridView2 or creates a new sanad1 header. It then reads two row sets from the mivirel
' database through set_data.Qury and writes them as sanad2 lines: the first set as debit lines,
' the second as credit lines, numbered by one running counter r. Form state drives it: sabt_new
' picks the mode; date_s, id_salmali, Shart and code_a to code_dy fill the rows; code_s receives
' the voucher number. Option Compare Text makes the string date comparison case-insensitive.
Option Compare Text

Imports System.IO.StringReader
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Globalization.CultureInfo

Imports Fensaro.ClsExpression

Imports Newtonsoft.Json

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Returns True only after all lines are written. The validation exits and the empty-result
    ''' exit leave the default False, so callers can tell a posted voucher from an abandoned one.
    ''' </summary>
    Public Function sabt_Form_GabzAmval() As Boolean
        Dim ad As New SqlDataAdapter
        Dim dat As New DataSet
        ad.SelectCommand = New SqlCommand
        ad.SelectCommand.Connection = ClsFunction.setcon()
        ' codesanad is the voucher number the lines attach to. rsanad is the next row number r.
        ' Both branches below must set them before the insert loops run.
        Dim codesanad As Integer = 0
        Dim rsanad As Integer = 0

        If sabt_new = False Then

            ' Existing-voucher mode. The voucher number comes from column 0 of the grid's current
            ' row, so a row must be selected before calling.
            ad.SelectCommand.Parameters.AddWithValue("@code_s", Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString))
            ad.SelectCommand.Parameters.AddWithValue("@date_s", Trim(date_s))
            ad.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali.ToString)

            ' The result table named sanad2 holds the highest r used for this voucher in the sanad
            ' table. If no row matches, MAX yields NULL, DBNull.ToString gives an empty string,
            ' and Val gives 0.
            ad.SelectCommand.CommandText = "SELECT max(r) FROM  sanad  where   code_s=@code_s and " & _
            " date_s=@date_s and " & " salmali=@salmali"

            ad.SelectCommand.CommandType = CommandType.Text
            ad.Fill(dat, "sanad2")
            ad.SelectCommand.CommandText = "SELECT date_s,code_s FROM  sanad1  where  code_s=@code_s and " & _
            " date_s=@date_s and " & " salmali=@salmali"

            ad.SelectCommand.CommandType = CommandType.Text
            ad.Fill(dat, "sanad1")

            ' OrElse keeps Rows(0) from being read when the header is missing. Lines are only
            ' added when the voucher's stored date equals the form date.
            If dat.Tables("sanad1").Rows.Count = 0 OrElse Trim(dat.Tables("sanad1").Rows(0).Item(0)) <> Trim(date_s) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

            codesanad = Val(dat.Tables("sanad1").Rows(0).Item(1).ToString)
            ' New rows continue after the existing ones. If the highest r is 4, the first line
            ' written here gets r 5. With no rows yet, the NULL maximum becomes 0, so numbering
            ' starts at 1.
            rsanad = Val(dat.Tables("sanad2").Rows(0).Item(0).ToString) + 1

        End If

        'sabt sanad new
        If sabt_new = True Then

            ' New-voucher mode. The sabt_new = False branch above did not run, so @salmali is
            ' added here for the first time on this adapter.
            ad.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            ad.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where " & " salmali=@salmali"
            ad.SelectCommand.CommandType = CommandType.Text
            ad.Fill(dat, "sanad")
            ' This is a string comparison, so it orders dates correctly only when every date
            ' shares one zero-padded format. And does not short-circuit, so TestControlDate runs
            ' even when the date is not earlier. The voucher is rejected only when both conditions
            ' hold.
            If date_s < dat.Tables("sanad").Rows(0).Item(0).ToString And (Form_sanad_ha1a.TestControlDate() = True) Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

            ad.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"
            ad.SelectCommand.CommandType = CommandType.Text
            ad.Fill(dat, "sanad11")

            Dim code_sanad_jadid As Integer
            If dat.Tables("sanad11").Rows.Count > 0 Then
                ' MAX always returns one row, so a year with no vouchers gives a NULL value. Val
                ' turns it into 0, and the new number is 1.
                code_sanad_jadid = Val(dat.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                code_sanad_jadid = 1
            End If
            Dim xc111 As SqlCommand = New SqlCommand
            xc111.Connection = ClsFunction.setcon()
            xc111.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            xc111.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            xc111.Parameters.AddWithValue("@code_s", code_sanad_jadid)
            xc111.Parameters.AddWithValue("@date_s", date_s)
            xc111.Parameters.AddWithValue("@sharh", Shart)
            ' The header is stored as balanced (taraz True) and with sabt_g False. SabtSanadN
            ' supplies sabt_m.
            xc111.Parameters.AddWithValue("@taraz", True)

            xc111.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            xc111.Parameters.AddWithValue("@sabt_g", False)
            xc111.Parameters.AddWithValue("@code_a", code_a)
            xc111.Parameters.AddWithValue("@code_sh", code_sh)
            xc111.Parameters.AddWithValue("@code_b", code_b)
            xc111.Parameters.AddWithValue("@code_da", code_da)
            xc111.Parameters.AddWithValue("@code_dy", code_dy)
            xc111.ExecuteNonQuery()


            Dim xcAtf As SqlCommand = New SqlCommand
            xcAtf.Connection = ClsFunction.setcon()
            ' After the insert, Atf is set to the voucher's own number. The row is matched by
            ' number, fiscal year and the five code fields just written.
            xcAtf.CommandText = "update sanad1 set Atf=@atf  where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            xcAtf.Parameters.AddWithValue("@atf", code_sanad_jadid.ToString)
            xcAtf.Parameters.AddWithValue("@code_s", code_sanad_jadid.ToString)
            xcAtf.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            xcAtf.Parameters.AddWithValue("@code_a", Convert.ToString(code_a))
            xcAtf.Parameters.AddWithValue("@code_sh", Convert.ToString(code_sh))
            xcAtf.Parameters.AddWithValue("@code_b", Convert.ToString(code_b))
            xcAtf.Parameters.AddWithValue("@code_da", Convert.ToString(code_da))
            xcAtf.Parameters.AddWithValue("@code_dy", Convert.ToString(code_dy))
            xcAtf.ExecuteNonQuery()

            codesanad = code_sanad_jadid
            ' A new voucher has no lines yet, so numbering starts at 1.
            rsanad = 1

        Else


        End If

        Dim dr2 As New DataTable
        Dim dr1 As New DataTable
        Dim qu1 As String = ""
        Dim qu2 As String = ""

        ' Both queries are derived from set_data.Qury by replacing "*" with a column list. In
        ' grouped mode, "order by r" is also replaced with a GROUP BY over the same columns, so
        ' equal accounts collapse into one summed row. That only happens if the query text
        ' contains exactly "order by r".
        If set_data.SabtagmieyeAmval = True Then
            qu1 = set_data.Qury.Replace("*", " code_a,code_g,code_h1,g1,k1,m1,t11,t21,code_v1,v11,v21,sum(tadad*mab_v) as Mab ").Replace("order by r", " group by code_a,code_g,code_h1,g1,k1,m1,t11,t21,code_v1,v11,v21")
            qu2 = set_data.Qury.Replace("*", " code_a,code_g,code_h2,g2,k2,m2,t12,t22,code_v2,v12,v22,sum(tadad*mab_v) as Mab  ").Replace("order by r", " group by code_a,code_g,code_h2,g2,k2,m2,t12,t22,code_v2,v12,v22")
        Else
            ' Ungrouped mode keeps one line per source row, with the amount tadad*mab_v computed
            ' per row.
            qu1 = set_data.Qury.Replace("*", " code_a,code_g,code_h1,g1,k1,m1,t11,t21,code_v1,v11,v21,(tadad*mab_v) as Mab ")
            qu2 = set_data.Qury.Replace("*", " code_a,code_g,code_h2,g2,k2,m2,t12,t22,code_v2,v12,v22,(tadad*mab_v) as Mab  ")
        End If


        Dim con_mivirel As New SqlConnection

        ' The shared connection is pointed at mivirel for the two reads. ChangeDatabase needs the
        ' connection to be open already.
        con_mivirel = Fensaro.set_data.con
        con_mivirel.ChangeDatabase("mivirel")

        Dim Ad3 As New SqlDataAdapter(qu1, con_mivirel)
        Ad3.Fill(dr1)
        Dim Ad2 As New SqlDataAdapter(qu2, con_mivirel)
        Ad2.Fill(dr2)


        ' The shared connection is switched back so that later users of set_data.con again address
        ' the main database.
        con_mivirel.ChangeDatabase(Fensaro.set_data.databaseName)

        ' If either side has no rows, nothing is posted, because a voucher with only debit or only
        ' credit lines could not balance.
        If dr1.Rows.Count < 1 Or dr2.Rows.Count < 1 Then
            If sabt_new = True Then
                Dim xcDel As SqlCommand = New SqlCommand
                xcDel.Connection = ClsFunction.setcon()
                ' Only the header created in this call is removed. In existing-voucher mode,
                ' nothing has been written yet, so nothing is deleted. The delete text also needs
                ' @salmali and @code_a to @code_dy besides @code_s.
                xcDel.CommandText = "delete from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                SetSanadFilter(xcDel)
                xcDel.Parameters.AddWithValue("@code_s", codesanad)
                xcDel.ExecuteNonQuery()
            End If
            Me.Close() : Exit Function
        End If

        ' Each dr1 row becomes a debit line built from the *1 columns (code_h1, g1, k1, m1, t11,
        ' t21, code_v1, v11, v21).
        For i As Integer = 0 To dr1.Rows.Count - 1
            Dim x11H As SqlCommand = New SqlCommand

            x11H.Connection = ClsFunction.setcon()
            x11H.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
            x11H.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            x11H.Parameters.AddWithValue("@code_s", codesanad)
            x11H.Parameters.AddWithValue("@r", rsanad)
            x11H.Parameters.AddWithValue("@code_h", dr1.Rows(i)("code_h1").ToString.Trim)
            x11H.Parameters.AddWithValue("@code_g", Val(dr1.Rows(i)("g1").ToString.Trim))
            x11H.Parameters.AddWithValue("@code_k", Val(dr1.Rows(i)("k1").ToString.Trim))
            x11H.Parameters.AddWithValue("@code_m", Val(dr1.Rows(i)("m1").ToString.Trim))
            x11H.Parameters.AddWithValue("@code_t", Val(dr1.Rows(i)("t11").ToString.Trim))
            x11H.Parameters.AddWithValue("@code_mh", Trim(dr1.Rows(i)("code_v1").ToString.Trim))
            x11H.Parameters.AddWithValue("@sharh_articl", Shart)
            ' Math.Round on a Double rounds halves to even. A Mab of 2.5 is stored as 2 and 3.5 as
            ' 4. The credit side is written as 0.
            x11H.Parameters.AddWithValue("@mab_bad", Math.Round(Val(dr1.Rows(i)("Mab").ToString.Trim)))
            x11H.Parameters.AddWithValue("@mab_bas", 0)
            ' code_h_m joins the account code and the code_v1 value as text. For example, "101"
            ' and "5" give "1015".
            x11H.Parameters.AddWithValue("@code_h_m", dr1.Rows(i)("code_h1").ToString.Trim & dr1.Rows(i)("code_v1").ToString.Trim)
            x11H.Parameters.AddWithValue("@sh_fish", "0")

            x11H.Parameters.AddWithValue("@code_a", code_a)
            x11H.Parameters.AddWithValue("@code_sh", code_sh)
            x11H.Parameters.AddWithValue("@code_b", code_b)
            x11H.Parameters.AddWithValue("@code_da", code_da)
            x11H.Parameters.AddWithValue("@code_dy", code_dy)
            x11H.Parameters.AddWithValue("@code_t2", Val(dr1.Rows(i)("t21").ToString.Trim))
            x11H.Parameters.AddWithValue("@code_goroh", Val(dr1.Rows(i)("v11").ToString.Trim))
            x11H.Parameters.AddWithValue("@code_zirgoroh", Val(dr1.Rows(i)("v21").ToString.Trim))
            ' sh_atf is built by text concatenation before Val converts it. code_a "12" and code_g
            ' "7" give "12007", which becomes 12007.
            x11H.Parameters.AddWithValue("@sh_atf", Val(dr1.Rows(i)("code_a").ToString.Trim & "00" & dr1.Rows(i)("code_g").ToString.Trim))
            x11H.Parameters.AddWithValue("@noe_atf", "قبض اموال")
            x11H.ExecuteNonQuery()
            rsanad = rsanad + 1
        Next


        ' Credit lines use the *2 columns and continue the same counter. If debits took r 5 and 6,
        ' three credit rows get r 7, 8 and 9.
        For i As Integer = 0 To dr2.Rows.Count - 1


            Dim x11B As SqlCommand = New SqlCommand
            x11B.Connection = ClsFunction.setcon()
            x11B.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
            x11B.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            x11B.Parameters.AddWithValue("@code_s", codesanad)
            x11B.Parameters.AddWithValue("@r", rsanad)
            x11B.Parameters.AddWithValue("@code_h", dr2.Rows(i)("code_h2").ToString.Trim)
            x11B.Parameters.AddWithValue("@code_g", Val(dr2.Rows(i)("g2").ToString.Trim))
            x11B.Parameters.AddWithValue("@code_k", Val(dr2.Rows(i)("k2").ToString.Trim))
            x11B.Parameters.AddWithValue("@code_m", Val(dr2.Rows(i)("m2").ToString.Trim))
            x11B.Parameters.AddWithValue("@code_t", Val(dr2.Rows(i)("t12").ToString.Trim))
            x11B.Parameters.AddWithValue("@code_mh", Trim(dr2.Rows(i)("code_v2").ToString.Trim))
            x11B.Parameters.AddWithValue("@sharh_articl", Shart)
            x11B.Parameters.AddWithValue("@mab_bad", 0)
            ' The amount goes into mab_bas, and mab_bad is 0, mirroring the debit loop.
            x11B.Parameters.AddWithValue("@mab_bas", Math.Round(Val(dr2.Rows(i)("Mab").ToString.Trim)))
            x11B.Parameters.AddWithValue("@code_h_m", dr2.Rows(i)("code_h2").ToString.Trim & dr2.Rows(i)("code_v2").ToString.Trim)
            x11B.Parameters.AddWithValue("@sh_fish", "0")


            x11B.Parameters.AddWithValue("@code_a", code_a)
            x11B.Parameters.AddWithValue("@code_sh", code_sh)
            x11B.Parameters.AddWithValue("@code_b", code_b)
            x11B.Parameters.AddWithValue("@code_da", code_da)
            x11B.Parameters.AddWithValue("@code_dy", code_dy)
            x11B.Parameters.AddWithValue("@code_t2", Val(dr2.Rows(i)("t22").ToString.Trim))
            x11B.Parameters.AddWithValue("@code_goroh", Val(dr2.Rows(i)("v12").ToString.Trim))
            x11B.Parameters.AddWithValue("@code_zirgoroh", Val(dr2.Rows(i)("v22").ToString.Trim))
            x11B.Parameters.AddWithValue("@sh_atf", Val(dr2.Rows(i)("code_a").ToString.Trim & "00" & dr2.Rows(i)("code_g").ToString.Trim))
            x11B.Parameters.AddWithValue("@noe_atf", "قبض اموال")
            x11B.ExecuteNonQuery()

            rsanad = rsanad + 1

        Next


        ' code_s is set only on success, so callers can read the posted voucher number after a
        ' True result.
        code_s = codesanad
        dat = Nothing
        Return True

    End Function

End Class
