' Posts a property receipt as accounting voucher lines. It either opens a new voucher header in
' sanad1 or appends to the voucher selected in DataGridView2, then reads the receipt rows from the
' mivirel database and writes them into sanad2. The voucher number code_s and the starting row
' number r are settled first, and each inserted line then takes the next r. Every receipt row
' yields a pair of lines, one debit and one credit of the same amount. Text comparison mode
' governs the date checks, and the final voucher number is left in set_data.code_s.
Option Compare Text

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Microsoft.Office.Interop

Partial Public Class Form_sabt_sanad_d
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sabt_new chooses between the new-voucher and append paths. set_data supplies the fiscal
    ''' year, date, description, the code_a through code_dy keys and the receipt query. All writes
    ''' go through the connection that ClsFunction.setcon returns.
    ''' </summary>
    Function sabt_Form_GabzAmval() As Boolean

        ' One adapter serves every lookup. Its parameters accumulate, so @date_s and @salmali stay
        ' attached to each later query, and @code_s is added only on the append path.
        Dim da_invoice As New SqlDataAdapter
        Dim ds_invoice As New DataSet
        da_invoice.SelectCommand = New SqlClient.SqlCommand
        da_invoice.SelectCommand.Connection = ClsFunction.setcon
        da_invoice.SelectCommand.Parameters.AddWithValue("@date_s", Trim(set_data.date_s))
        da_invoice.SelectCommand.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString())

        Dim code_s As Integer = 0
        Dim r As Integer = 0
        ' The append path takes the voucher selected in DataGridView2. It must exist, or Rows(0)
        ' throws.
        If Not sabt_new Then
            ' Fetched into the table named sanad2 so the new lines continue after the highest row
            ' number already used for this date and year.
            da_invoice.SelectCommand.CommandText = "SELECT max(r) FROM  sanad  where date_s=@date_s and  salmali=@salmali"
            da_invoice.SelectCommand.CommandType = CommandType.Text
            da_invoice.Fill(ds_invoice, "sanad2")
            da_invoice.SelectCommand.CommandText = "SELECT date_s,code_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali"
            ' Added after the first Fill, so only the second query sees it. The key comes from the
            ' first cell of the grid's current row.
            da_invoice.SelectCommand.Parameters.AddWithValue("@code_s", DataGridView2.CurrentRow.Cells(0).Value)
            da_invoice.SelectCommand.CommandType = CommandType.Text
            da_invoice.Fill(ds_invoice, "sanad1")

            ' Both sides are trimmed and, under Option Compare Text, compared without regard to
            ' case. Lines are appended only when the form date equals the voucher's stored date.
            If Not (Trim(ds_invoice.Tables("sanad1").Rows(0).Item(0)) = Trim(set_data.date_s)) Then
                Call Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

            code_s = Val(ds_invoice.Tables("sanad1").Rows(0).Item(1).ToString)
            ' If no sanad row matches, max returns NULL, Val of the empty text is 0, and numbering
            ' starts at 1. With a highest r of 6, the first new line gets 7.
            r = Val(ds_invoice.Tables("sanad2").Rows(0).Item(0).ToString) + 1
        End If


        If sabt_new = True Then

            ' Latest voucher date already stored for this fiscal year.
            da_invoice.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali"
            da_invoice.SelectCommand.CommandType = CommandType.Text
            da_invoice.Fill(ds_invoice, "sanad")

            ' Dates are compared as text, so the order is right only while all dates share one
            ' fixed-width layout. With no vouchers yet, the maximum is NULL and its text is empty.
            ' No date sorts below that, so the check passes.
            If (set_data.date_s < ds_invoice.Tables("sanad").Rows(0).Item(0).ToString) Then
                Call Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

            da_invoice.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"
            da_invoice.SelectCommand.CommandType = CommandType.Text
            da_invoice.Fill(ds_invoice, "sanad11")
            ' An aggregate query always returns one row. When the year has no vouchers the value
            ' is NULL, Val gives 0 and code_s becomes 1. Otherwise it is one past the highest, so
            ' 41 gives 42.
            If ds_invoice.Tables("sanad11").Rows.Count > 0 Then
                code_s = Val(ds_invoice.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                code_s = 1
            End If


            Dim cmdsanad As New SqlClient.SqlCommand
            cmdsanad.Connection = ClsFunction.setcon
            ' Header row for the new voucher: taraz starts True and both sabt flags start False.
            cmdsanad.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmdsanad.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString())
            cmdsanad.Parameters.AddWithValue("@code_s", code_s)
            cmdsanad.Parameters.AddWithValue("@date_s", set_data.date_s)
            cmdsanad.Parameters.AddWithValue("@sharh", set_data.Shart)
            cmdsanad.Parameters.AddWithValue("@taraz", True)
            cmdsanad.Parameters.AddWithValue("@sabt_m", False)
            cmdsanad.Parameters.AddWithValue("@sabt_g", False)
            cmdsanad.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmdsanad.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmdsanad.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmdsanad.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmdsanad.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmdsanad.ExecuteNonQuery()

            Dim cmdatf As New SqlClient.SqlCommand
            cmdatf.Connection = ClsFunction.setcon
            ' Atf is set to the voucher number as text. The row is matched on every key column of
            ' the header just inserted.
            cmdatf.CommandText = "update sanad1 set Atf=@atf  where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            cmdatf.Parameters.AddWithValue("@atf", code_s.ToString())
            cmdatf.Parameters.AddWithValue("@code_s", code_s)
            cmdatf.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString())
            cmdatf.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmdatf.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmdatf.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmdatf.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmdatf.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmdatf.ExecuteNonQuery()

            code_s = code_s
            ' A new voucher starts its lines at row 1.
            r = 1


        Else

        End If

        Dim cn As New SqlClient.SqlConnection
        ' cn ends up pointing at the shared set_data.con object, so the New connection above is
        ' discarded. ChangeDatabase switches that shared connection to mivirel for the read
        ' below and back afterwards, and it needs the connection to be open already.
        cn = Fensaro.set_data.con
        cn.ChangeDatabase("mivirel")

        Dim dt_sodoor_ghabz As New DataTable
        ' set_data.Qury must return the columns code_h1, g1, k1, m1, t11, code_v1, tadad, mab_v,
        ' t21, v11, v21 (debit side), their credit-side twins ending in 2, code_a and code_g. Any
        ' missing name throws inside the loop.
        Dim da_sodoor_ghabz As New SqlDataAdapter(set_data.Qury, cn)
        da_sodoor_ghabz.Fill(dt_sodoor_ghabz)
        cn.ChangeDatabase(Fensaro.set_data.databaseName)
        ' An empty receipt closes the form and returns. On the new-voucher path the header row
        ' inserted above is removed from sanad1 first.
        If dt_sodoor_ghabz.Rows.Count < 1 Then
            If sabt_new = True Then
                ClsFunction.ParamExec("delete from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", "@code_s", code_s)
            End If
            ' Exit Function with no result assigned hands False back to the caller.
            Call Close()
            Exit Function

        End If

        ' Each receipt row produces two sanad2 lines. Starting from r = 1, two receipt rows use r
        ' 1 to 4: row 0 takes 1 and 2, and row 1 takes 3 and 4.
        For i As Integer = 0 To dt_sodoor_ghabz.Rows.Count - 1


            ' Debit line: the account parts come from the columns ending in 1, and the amount goes
            ' into mab_bad with mab_bas zero.
            Dim cmd_h As New SqlClient.SqlCommand
            cmd_h.Connection = ClsFunction.setcon
            cmd_h.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
            cmd_h.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString())
            cmd_h.Parameters.AddWithValue("@code_s", code_s)
            cmd_h.Parameters.AddWithValue("@r", r)
            cmd_h.Parameters.AddWithValue("@code_h", dt_sodoor_ghabz.Rows(i)("code_h1").ToString.Trim())
            cmd_h.Parameters.AddWithValue("@code_g", Val(dt_sodoor_ghabz.Rows(i)("g1").ToString.Trim()))
            cmd_h.Parameters.AddWithValue("@code_k", Val(dt_sodoor_ghabz.Rows(i)("k1").ToString.Trim()))
            cmd_h.Parameters.AddWithValue("@code_m", Val(dt_sodoor_ghabz.Rows(i)("m1").ToString.Trim()))
            cmd_h.Parameters.AddWithValue("@code_t", Val(dt_sodoor_ghabz.Rows(i)("t11").ToString.Trim()))
            cmd_h.Parameters.AddWithValue("@code_mh", Trim(dt_sodoor_ghabz.Rows(i)("code_v1").ToString.Trim()))
            cmd_h.Parameters.AddWithValue("@sharh_articl", set_data.Shart)
            ' The amount is quantity times unit value, rounded by Math.Round, which sends halves
            ' to the even neighbour. For example, 3 × 1250.5 = 3751.5 becomes 3752, while 2.5
            ' would become 2.
            cmd_h.Parameters.AddWithValue("@mab_bad", Math.Round(Val(dt_sodoor_ghabz.Rows(i)("tadad").ToString.Trim()) * Val(dt_sodoor_ghabz.Rows(i)("mab_v").ToString.Trim())))
            cmd_h.Parameters.AddWithValue("@mab_bas", 0)
            ' Joined as text, so code_h1 "11" and code_v1 "05" give "1105".
            cmd_h.Parameters.AddWithValue("@code_h_m", dt_sodoor_ghabz.Rows(i)("code_h1").ToString.Trim() + dt_sodoor_ghabz.Rows(i)("code_v1").ToString.Trim())
            cmd_h.Parameters.AddWithValue("@sh_fish", "0")
            cmd_h.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd_h.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd_h.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd_h.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd_h.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd_h.Parameters.AddWithValue("@code_t2", Val(dt_sodoor_ghabz.Rows(i)("t21").ToString.Trim()))
            cmd_h.Parameters.AddWithValue("@code_goroh", Val(dt_sodoor_ghabz.Rows(i)("v11").ToString.Trim()))
            cmd_h.Parameters.AddWithValue("@code_zirgoroh", Val(dt_sodoor_ghabz.Rows(i)("v21").ToString.Trim()))
            ' code_a and code_g are joined as text before Val, so "12" and "7" give 127, not 19.
            cmd_h.Parameters.AddWithValue("@sh_atf", Val(dt_sodoor_ghabz.Rows(i)("code_a").ToString.Trim() + dt_sodoor_ghabz.Rows(i)("code_g").ToString.Trim()))
            cmd_h.Parameters.AddWithValue("@noe_atf", "قبض اموال")
            cmd_h.ExecuteNonQuery()
            ' Advance so the credit line takes the next row number.
            r = r + 1


            ' Credit line: it mirrors the debit line but uses the columns ending in 2 and puts the
            ' amount in mab_bas.
            Dim cmd_m As New SqlClient.SqlCommand
            cmd_m.Connection = ClsFunction.setcon
            cmd_m.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
            cmd_m.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString())
            cmd_m.Parameters.AddWithValue("@code_s", code_s)
            cmd_m.Parameters.AddWithValue("@r", r)
            cmd_m.Parameters.AddWithValue("@code_h", dt_sodoor_ghabz.Rows(i)("code_h2").ToString.Trim())
            cmd_m.Parameters.AddWithValue("@code_g", Val(dt_sodoor_ghabz.Rows(i)("g2").ToString.Trim()))
            cmd_m.Parameters.AddWithValue("@code_k", Val(dt_sodoor_ghabz.Rows(i)("k2").ToString.Trim()))
            cmd_m.Parameters.AddWithValue("@code_m", Val(dt_sodoor_ghabz.Rows(i)("m2").ToString.Trim()))
            cmd_m.Parameters.AddWithValue("@code_t", Val(dt_sodoor_ghabz.Rows(i)("t12").ToString.Trim()))
            cmd_m.Parameters.AddWithValue("@code_mh", Trim(dt_sodoor_ghabz.Rows(i)("code_v2").ToString.Trim()))
            cmd_m.Parameters.AddWithValue("@sharh_articl", set_data.Shart)
            cmd_m.Parameters.AddWithValue("@mab_bad", 0)
            ' Same rounded product as the debit line, so each pair balances.
            cmd_m.Parameters.AddWithValue("@mab_bas", Math.Round(Val(dt_sodoor_ghabz.Rows(i)("tadad").ToString.Trim()) * Val(dt_sodoor_ghabz.Rows(i)("mab_v").ToString.Trim())))
            cmd_m.Parameters.AddWithValue("@code_h_m", dt_sodoor_ghabz.Rows(i)("code_h2").ToString.Trim() + dt_sodoor_ghabz.Rows(i)("code_v2").ToString.Trim())
            cmd_m.Parameters.AddWithValue("@sh_fish", "0")
            cmd_m.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd_m.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd_m.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd_m.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd_m.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd_m.Parameters.AddWithValue("@code_t2", Val(dt_sodoor_ghabz.Rows(i)("t22").ToString.Trim()))
            cmd_m.Parameters.AddWithValue("@code_goroh", Val(dt_sodoor_ghabz.Rows(i)("v12").ToString.Trim()))
            cmd_m.Parameters.AddWithValue("@code_zirgoroh", Val(dt_sodoor_ghabz.Rows(i)("v22").ToString.Trim()))
            cmd_m.Parameters.AddWithValue("@sh_atf", Val(dt_sodoor_ghabz.Rows(i)("code_a").ToString.Trim() + dt_sodoor_ghabz.Rows(i)("code_g").ToString.Trim()))
            cmd_m.Parameters.AddWithValue("@noe_atf", "قبض اموال")
            cmd_m.ExecuteNonQuery()
            ' Advance past the credit line so the next receipt row starts on a fresh number.
            r = r + 1

        Next
        ' Stored so code running after this call can find the voucher just written.
        set_data.code_s = code_s
        ds_invoice = Nothing
    End Function

End Class
