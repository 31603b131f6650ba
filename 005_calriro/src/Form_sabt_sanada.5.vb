' Turns the statement shown on Form_soratvazyat into accounting voucher lines, either appending
' them to the voucher selected in DataGridView2 or first creating a new header in sanad1. The
' voucher code x1 and the running row number radif are fixed first, then carried through every
' sanad2 insert and the closing updates. After the lines are written, soratvazyat1 and
' soratvazyat2 are stamped with the voucher code and the next row number, and the two forms are
' refreshed. Every query filters on the same six keys from set_data, and two private helpers bind
' those keys plus the statement number for soratvazyat2.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False, after showing an error, only when a date check fails, and writes nothing in
    ''' that case; otherwise it writes the voucher and returns True. The form field sabt_new picks
    ''' between appending to an existing voucher and creating a new one.
    ''' </summary>
    Public Function sabt_Form_soratvazyat() As Boolean
        ' One adapter and one DataSet serve every lookup below: each Fill lands in its own named
        ' table, and the parameters added here are reused by each new SelectCommand text.
        Dim da1 As New SqlDataAdapter(), ds1 As New DataSet
        da1.SelectCommand = New SqlCommand()
        da1.SelectCommand.Connection = Fensaro.set_data.con
        da1.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        da1.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
        da1.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        da1.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
        da1.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
        da1.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim code_s_new As Integer
        Dim x1 As Integer = 0
        Dim radif As Integer = 0

        ' Appending to an existing voucher: its code is read from the first cell of the row
        ' currently selected in DataGridView2, so a row must be selected.
        If sabt_new = False Then
            da1.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            ' max(r) is the highest row number already used in that voucher. With no lines, the
            ' NULL becomes an empty string, Val turns it into 0, and radif starts at 1.
            da1.SelectCommand.CommandText = "SELECT max(r) FROM  sanad  where  code_s=@code_s    and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(ds1, "sanad2")

            da1.SelectCommand.CommandText = "SELECT date_s,code_s FROM  sanad1  where  code_s=@code_s     and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            da1.SelectCommand.CommandType = CommandType.Text
            ' The header must exist, because Rows(0) is read below without a count check.
            da1.Fill(ds1, "sanad1")


            ' The header's stored date, after trimming, must equal tarikh_form exactly. Lines are added only
            ' to a voucher dated the same as the form.
            If Trim(ds1.Tables("sanad1").Rows(0).Item(0)) <> tarikh_form Then

                ' Nothing has been written on this path yet, so returning False leaves every table
                ' as it was.
                Pmsgbox.ShowMessage(1, "تاريخ  فرم با تاريخ سند برابر نمي باشد", "خطا",
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1,
                        MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return False
            Else
                ' x1 is the voucher code and radif is the next free row number. Every line inserted
                ' below uses both.
                x1 = Val(ds1.Tables("sanad1").Rows(0).Item(1).ToString())
                ' Example: a voucher whose lines reach r = 7 gives radif 8.
                radif = Val(ds1.Tables("sanad2").Rows(0).Item(0).ToString()) + 1
            End If

        End If
        ' New voucher: the date check runs first, then a code is allocated and the header is
        ' inserted before any line.
        If sabt_new = True Then
            da1.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(ds1, "sanad")
            ' The dates are compared as strings (case-insensitive under Option Compare Text), so
            ' they order only as their text orders. With no earlier voucher, max is NULL and
            ' ToString gives an empty string; no non-empty date is smaller, so the check passes.
            ' It blocks only when Form_sanad_ha1a.TestControlDate is True.
            If Form_soratvazyat.TextBox2.Text.Trim < ds1.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate = True Then
                Pmsgbox.ShowMessage(1, "!تاريخ مورد نظر از اسناد قبلي کوچکتر مي باشد", "خطا ",
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1,
                    MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Returns before anything is written.
                Return False
            End If
            da1.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            da1.SelectCommand.CommandType = CommandType.Text
            ' An aggregate with no GROUP BY returns one row even when nothing matches. A NULL
            ' maximum therefore reaches Val as an empty string and becomes 0, so the first voucher
            ' under these keys gets code 1.
            da1.Fill(ds1, "sanad11")
            If ds1.Tables("sanad11").Rows.Count > 0 Then
                ' Example: if the highest existing code is 41, the new voucher gets 42.
                code_s_new = Val(ds1.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                code_s_new = 1
            End If

            Dim sanad1 As SqlClient.SqlCommand
            sanad1 = New SqlCommand
            sanad1.Connection = Fensaro.set_data.con
            ' The header takes the form's date and description, with taraz fixed to True and
            ' sabt_m and sabt_g to False.
            sanad1.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            sanad1.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
            sanad1.Parameters.AddWithValue("@code_s", code_s_new)
            sanad1.Parameters.AddWithValue("@date_s", Form_soratvazyat.TextBox2.Text.Trim())
            sanad1.Parameters.AddWithValue("@sharh", Form_soratvazyat.TextBox3.Text.Trim())
            sanad1.Parameters.AddWithValue("@taraz", True)
            sanad1.Parameters.AddWithValue("@sabt_m", False)
            sanad1.Parameters.AddWithValue("@sabt_g", False)

            sanad1.Parameters.AddWithValue("@code_a", set_data.code_a)
            sanad1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            sanad1.Parameters.AddWithValue("@code_b", set_data.code_b)
            sanad1.Parameters.AddWithValue("@code_da", set_data.code_da)
            sanad1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            ' Unlike SqlDataAdapter.Fill, ExecuteNonQuery does not open the connection itself, so
            ' set_data.con must already be open when this runs.
            sanad1.ExecuteNonQuery()


            x1 = code_s_new
            ' A new voucher has no lines yet, so numbering starts at 1.
            radif = 1

            '''sabt sanad
        Else
        End If


        Dim dt1 As New DataTable, dt2 As New DataTable
        ' dt2 only decides the mode. Any samat row flagged SabtSortAglam='1' for these keys means
        ' statement lines are copied one by one with their own descriptions; none means they are
        ' merged per account.
        dt2 = objDbfunctions.FunQry(" select * from samat where SabtSortAglam='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count > 0 Then


            ' Detailed mode gives one result row per soratvazyat2 line of this statement. The
            ' amounts are unrounded here and are rounded in the loop.
            dt1 = SelectSoratvazyat2("select code_h,code_g,code_k,code_m,code_t,code_t2,(mab_bad) as mab_bad,(mab_bes) as mab_bes,(sharh_articl) as sharh_articl,(tadad) as tadad from soratvazyat2 where   code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")

        Else


            ' Merged mode collapses lines that share all six account codes into one row. Each
            ' amount is rounded in SQL before summing, so debits 100.4 and 200.4 become 100 + 200
            ' = 300. min picks one description, but the loop replaces it with TextBox3 in this
            ' mode.
            dt1 = SelectSoratvazyat2("select code_h,code_g,code_k,code_m,code_t,code_t2,sum(round(mab_bad,0)) as mab_bad,sum(round(mab_bes,0)) as mab_bes,min(sharh_articl) as sharh_articl from soratvazyat2 where  code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy group by  code_h,code_g,code_k,code_m,code_t,code_t2 ")


        End If
        ' Each result row becomes one or two sanad2 lines numbered upward from radif, and radif
        ' advances once for every line written.
        For i As Integer = 0 To dt1.Rows.Count - 1
            ' When both the rounded debit and the rounded credit are non-zero, the row is split
            ' into two lines, debit-only then credit-only. Rows where one or both sides round to 0
            ' take the Else path and keep both amounts on a single line. Val reads the leading
            ' number of the text, so a non-numeric value counts as 0. Math.Round on a Double
            ' rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
            If Math.Round(Val(dt1.Rows(i).Item("mab_bad").ToString.Trim)) <> 0 And Math.Round(Val(dt1.Rows(i).Item("mab_bes").ToString.Trim)) <> 0 Then
                Dim soratvazyat_bed1 As SqlClient.SqlCommand
                soratvazyat_bed1 = New SqlCommand
                soratvazyat_bed1.Connection = Fensaro.set_data.con
                soratvazyat_bed1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                soratvazyat_bed1.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                soratvazyat_bed1.Parameters.AddWithValue("@code_s", x1)
                ' This debit line takes the current radif, and the credit line after it takes the
                ' next one.
                soratvazyat_bed1.Parameters.AddWithValue("@r", radif)


                soratvazyat_bed1.Parameters.AddWithValue("@code_h", dt1.Rows(i).Item("code_h").ToString.Trim)
                ' Account codes other than code_h go through Val, so they are stored as numbers
                ' and blanks become 0; code_h stays text.
                soratvazyat_bed1.Parameters.AddWithValue("@code_g", Val(dt1.Rows(i).Item("code_g").ToString.Trim))
                soratvazyat_bed1.Parameters.AddWithValue("@code_k", Val(dt1.Rows(i).Item("code_k").ToString.Trim))
                soratvazyat_bed1.Parameters.AddWithValue("@code_m", Val(dt1.Rows(i).Item("code_m").ToString.Trim))
                soratvazyat_bed1.Parameters.AddWithValue("@code_t", Val(dt1.Rows(i).Item("code_t").ToString.Trim))
                soratvazyat_bed1.Parameters.AddWithValue("@code_mh", "")
                ' In merged mode (no flagged samat row) the description comes from TextBox3; in
                ' detailed mode each row keeps its own sharh_articl.
                If dt2.Rows.Count < 1 Then
                    soratvazyat_bed1.Parameters.AddWithValue("@sharh_articl", Form_soratvazyat.TextBox3.Text.Trim)
                Else
                    soratvazyat_bed1.Parameters.AddWithValue("@sharh_articl", Trim(dt1.Rows(i).Item("sharh_articl").ToString.Trim))
                End If
                ' This uses the same rounding as the test above, so the stored debit is the
                ' non-zero value that was tested.
                soratvazyat_bed1.Parameters.AddWithValue("@mab_bad", Math.Round(Val(dt1.Rows(i).Item("mab_bad").ToString.Trim)))
                soratvazyat_bed1.Parameters.AddWithValue("@mab_bas", 0)

                soratvazyat_bed1.Parameters.AddWithValue("@code_h_m", dt1.Rows(i).Item("code_h").ToString.Trim)
                soratvazyat_bed1.Parameters.AddWithValue("@sh_fish", "0")
                soratvazyat_bed1.Parameters.AddWithValue("@code_a", set_data.code_a)
                soratvazyat_bed1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                soratvazyat_bed1.Parameters.AddWithValue("@code_b", set_data.code_b)
                soratvazyat_bed1.Parameters.AddWithValue("@code_da", set_data.code_da)
                soratvazyat_bed1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                soratvazyat_bed1.Parameters.AddWithValue("@code_t2", Val(dt1.Rows(i).Item("code_t2").ToString.Trim))
                soratvazyat_bed1.Parameters.AddWithValue("@code_goroh", 0)
                soratvazyat_bed1.Parameters.AddWithValue("@code_zirgoroh", 0)
                ' sh_atf records the statement number from TextBox1, the same value used as code_s
                ' when reading and updating soratvazyat2.
                soratvazyat_bed1.Parameters.AddWithValue("@sh_atf", Form_soratvazyat.TextBox1.Text.Trim)
                soratvazyat_bed1.Parameters.AddWithValue("@noe_atf", "صورت وضعيت")

                soratvazyat_bed1.ExecuteNonQuery()
                ' Advancing here gives the two halves consecutive row numbers, for example 8 and
                ' 9.
                radif = radif + 1

                Dim soratvazyat_bes1 As SqlClient.SqlCommand
                soratvazyat_bes1 = New SqlCommand
                soratvazyat_bes1.Connection = Fensaro.set_data.con
                soratvazyat_bes1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                soratvazyat_bes1.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                soratvazyat_bes1.Parameters.AddWithValue("@code_s", x1)
                soratvazyat_bes1.Parameters.AddWithValue("@r", radif)


                soratvazyat_bes1.Parameters.AddWithValue("@code_h", dt1.Rows(i).Item("code_h").ToString.Trim)
                soratvazyat_bes1.Parameters.AddWithValue("@code_g", Val(dt1.Rows(i).Item("code_g").ToString.Trim))
                soratvazyat_bes1.Parameters.AddWithValue("@code_k", Val(dt1.Rows(i).Item("code_k").ToString.Trim))
                soratvazyat_bes1.Parameters.AddWithValue("@code_m", Val(dt1.Rows(i).Item("code_m").ToString.Trim))
                soratvazyat_bes1.Parameters.AddWithValue("@code_t", Val(dt1.Rows(i).Item("code_t").ToString.Trim))
                soratvazyat_bes1.Parameters.AddWithValue("@code_mh", "")
                If dt2.Rows.Count < 1 Then
                    soratvazyat_bes1.Parameters.AddWithValue("@sharh_articl", Form_soratvazyat.TextBox3.Text.Trim)
                Else
                    soratvazyat_bes1.Parameters.AddWithValue("@sharh_articl", Trim(dt1.Rows(i).Item("sharh_articl").ToString.Trim))
                End If
                soratvazyat_bes1.Parameters.AddWithValue("@mab_bad", 0)
                ' The credit half mirrors the debit half, with mab_bad fixed at 0 and the rounded
                ' credit in mab_bas.
                soratvazyat_bes1.Parameters.AddWithValue("@mab_bas", Math.Round(Val(dt1.Rows(i).Item("mab_bes").ToString.Trim)))
                soratvazyat_bes1.Parameters.AddWithValue("@code_h_m", dt1.Rows(i).Item("code_h").ToString.Trim)
                soratvazyat_bes1.Parameters.AddWithValue("@sh_fish", "0")
                soratvazyat_bes1.Parameters.AddWithValue("@code_a", set_data.code_a)
                soratvazyat_bes1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                soratvazyat_bes1.Parameters.AddWithValue("@code_b", set_data.code_b)
                soratvazyat_bes1.Parameters.AddWithValue("@code_da", set_data.code_da)
                soratvazyat_bes1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                soratvazyat_bes1.Parameters.AddWithValue("@code_t2", Val(dt1.Rows(i).Item("code_t2").ToString.Trim))
                soratvazyat_bes1.Parameters.AddWithValue("@code_goroh", 0)
                soratvazyat_bes1.Parameters.AddWithValue("@code_zirgoroh", 0)
                soratvazyat_bes1.Parameters.AddWithValue("@sh_atf", Form_soratvazyat.TextBox1.Text.Trim)
                soratvazyat_bes1.Parameters.AddWithValue("@noe_atf", "صورت وضعيت")

                soratvazyat_bes1.ExecuteNonQuery()
                radif = radif + 1
            Else
                ' A single line is written for a row where at least one side rounds to 0, and both
                ' rounded amounts are stored. A row whose sides both round to 0 still produces a
                ' line of zeros.
                Dim soratvazyat_bes1 As SqlClient.SqlCommand
                soratvazyat_bes1 = New SqlCommand
                soratvazyat_bes1.Connection = Fensaro.set_data.con
                soratvazyat_bes1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                soratvazyat_bes1.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                soratvazyat_bes1.Parameters.AddWithValue("@code_s", x1)
                soratvazyat_bes1.Parameters.AddWithValue("@r", radif)


                soratvazyat_bes1.Parameters.AddWithValue("@code_h", dt1.Rows(i).Item("code_h").ToString.Trim)
                soratvazyat_bes1.Parameters.AddWithValue("@code_g", Val(dt1.Rows(i).Item("code_g").ToString.Trim))
                soratvazyat_bes1.Parameters.AddWithValue("@code_k", Val(dt1.Rows(i).Item("code_k").ToString.Trim))
                soratvazyat_bes1.Parameters.AddWithValue("@code_m", Val(dt1.Rows(i).Item("code_m").ToString.Trim))
                soratvazyat_bes1.Parameters.AddWithValue("@code_t", Val(dt1.Rows(i).Item("code_t").ToString.Trim))
                soratvazyat_bes1.Parameters.AddWithValue("@code_mh", "")
                If dt2.Rows.Count < 1 Then
                    soratvazyat_bes1.Parameters.AddWithValue("@sharh_articl", Form_soratvazyat.TextBox3.Text.Trim)
                Else
                    soratvazyat_bes1.Parameters.AddWithValue("@sharh_articl", Trim(dt1.Rows(i).Item("sharh_articl").ToString.Trim))
                End If
                soratvazyat_bes1.Parameters.AddWithValue("@mab_bad", Math.Round(Val(dt1.Rows(i).Item("mab_bad").ToString.Trim)))
                soratvazyat_bes1.Parameters.AddWithValue("@mab_bas", Math.Round(Val(dt1.Rows(i).Item("mab_bes").ToString.Trim)))
                soratvazyat_bes1.Parameters.AddWithValue("@code_h_m", dt1.Rows(i).Item("code_h").ToString.Trim)
                soratvazyat_bes1.Parameters.AddWithValue("@sh_fish", "0")
                soratvazyat_bes1.Parameters.AddWithValue("@code_a", set_data.code_a)
                soratvazyat_bes1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                soratvazyat_bes1.Parameters.AddWithValue("@code_b", set_data.code_b)
                soratvazyat_bes1.Parameters.AddWithValue("@code_da", set_data.code_da)
                soratvazyat_bes1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                soratvazyat_bes1.Parameters.AddWithValue("@code_t2", Val(dt1.Rows(i).Item("code_t2").ToString.Trim))
                soratvazyat_bes1.Parameters.AddWithValue("@code_goroh", 0)
                soratvazyat_bes1.Parameters.AddWithValue("@code_zirgoroh", 0)
                soratvazyat_bes1.Parameters.AddWithValue("@sh_atf", Form_soratvazyat.TextBox1.Text.Trim)
                soratvazyat_bes1.Parameters.AddWithValue("@noe_atf", "صورت وضعيت")

                soratvazyat_bes1.ExecuteNonQuery()
                radif = radif + 1
            End If
        Next

        ' After the loop, radif is one past the last row written. If rows 8, 9 and 10 were written, radif
        ' is 11. This value goes to soratvazyat1.RSanad, soratvazyat2.RSanad and the form.
        Dim sabt_r As Integer = radif
        Dim soratvazyat_update1 As SqlClient.SqlCommand
        soratvazyat_update1 = New SqlCommand
        soratvazyat_update1.Connection = Fensaro.set_data.con
        ' The statement header is found by the statement number in TextBox1, not by the voucher
        ' code, and receives the voucher code x1 as IdSanad.
        soratvazyat_update1.CommandText = " update  soratvazyat1 set IdSanad=@IdSanad,RSanad=@RSanad where code_s=@code_s and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        soratvazyat_update1.CommandType = CommandType.Text
        soratvazyat_update1.Parameters.AddWithValue("@IdSanad", x1)
        soratvazyat_update1.Parameters.AddWithValue("@RSanad", radif)
        soratvazyat_update1.Parameters.AddWithValue("@code_s", Trim(Form_soratvazyat.TextBox1.Text))
        soratvazyat_update1.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        soratvazyat_update1.Parameters.AddWithValue("@code_a", set_data.code_a)
        soratvazyat_update1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        soratvazyat_update1.Parameters.AddWithValue("@code_b", set_data.code_b)
        soratvazyat_update1.Parameters.AddWithValue("@code_da", set_data.code_da)
        soratvazyat_update1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        soratvazyat_update1.ExecuteNonQuery()
        ' The form mirrors what was just stored: t4 shows the voucher code, and RSanad gets the
        ' same next-row value.
        Form_soratvazyat.t4.Text = x1
        Form_soratvazyat.RSanad = sabt_r


        ' Every soratvazyat2 line of this statement receives the voucher code and the next-row
        ' value, both sent as strings.
        Dim soratvazyat_update2 As New SqlCommand("update  soratvazyat2 set RSanad=@RSanad,code_ssanad=@code_ssanad  where  code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", Fensaro.set_data.con)
        soratvazyat_update2.CommandType = CommandType.Text
        soratvazyat_update2.Parameters.AddWithValue("@RSanad", CStr(radif))
        soratvazyat_update2.Parameters.AddWithValue("@code_ssanad", CStr(x1))
        ' The helper binds code_s from TextBox1 and the six set_data keys, matching this WHERE
        ' clause.
        AddSoratvazyat2Keys(soratvazyat_update2)
        soratvazyat_update2.ExecuteNonQuery()

        ' Both refresh calls come after every write, so they see the new voucher lines and the
        ' updated statement rows.
        Form_moshakhasat_chek2.sabt()
        Form_soratvazyat.db_show()

        ds1 = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Binds the seven parameters that identify one statement in soratvazyat2: code_s is the
    ''' trimmed statement number from TextBox1, and the other six come from set_data.
    ''' SelectSoratvazyat2 and the soratvazyat2 update both rely on it, so a change here alters both
    ''' which lines are read and which are stamped.
    ''' </summary>
    Private Sub AddSoratvazyat2Keys(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_s", Trim(Form_soratvazyat.TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
    End Sub

    ''' <summary>
    ''' Runs a soratvazyat2 query with the statement keys bound and fills a new DataTable. Fill
    ''' opens and closes the shared connection itself if it is closed, and the Using block disposes
    ''' the adapter. An empty result gives a table with no rows, and the loop in
    ''' sabt_Form_soratvazyat then writes no lines.
    ''' </summary>
    Private Function SelectSoratvazyat2(ByVal sql As String) As DataTable
        Dim cmd As New SqlCommand(sql, Fensaro.set_data.con)
        cmd.CommandType = CommandType.Text
        AddSoratvazyat2Keys(cmd)
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

End Class
