' Posts the lines of a delivery statement into an accounting voucher: a header row in sanad1 and
' numbered detail rows in sanad2. Two modes are chosen by sabt_new. One extends the voucher
' selected in DataGridView2 after checking its date and continues after its highest row number.
' The other inserts a new header with the next voucher code after a date-order check. Source rows
' are then read from a fixed database on set_data.con, by swapping the "*" in set_data.Qury for
' four different column lists. The lines are inserted in a fixed order: set-one debits, set-three
' debits, the Maf debit, the Mka credit, set-two credits and set-four credits, with r rising by
' one per row.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs sabt_new, the set_data fields and, when extending, a current row in DataGridView2. The
    ''' function name is never assigned, so every exit returns the Boolean default False. Callers
    ''' should look at set_data.code_s or at the tables to see whether posting happened.
    ''' </summary>
    Function sabt_Form_sorattahvil() As Boolean

        ' One adapter and one DataSet serve every lookup below. Each Fill adds a table under its
        ' own name, so the parameters and command text are changed in place between queries.
        Dim adp_max_s As New SqlDataAdapter
        Dim ds_max_s As New DataSet
        adp_max_s.SelectCommand = New SqlCommand
        ' Voucher tables are read and written through ClsFunction.setcon. The source rows are
        ' later read through set_data.con.
        adp_max_s.SelectCommand.Connection = ClsFunction.setcon

        ' cod_s is the voucher code and r is the next detail row number. One of the two branches
        ' below sets them, and every sanad2 insert uses both.
        Dim cod_s As Integer = 0
        Dim r As Integer = 0

        If sabt_new = False Then

            ' The voucher code comes from the first cell of the grid's current row. No current row
            ' throws before any query runs.
            adp_max_s.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            adp_max_s.SelectCommand.Parameters.AddWithValue("@date_s", Trim(set_data.date_s))
            adp_max_s.SelectCommand.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)

            ' max(r) yields one row even when the voucher has no lines. A NULL turns into an empty
            ' string, Val gives 0, and numbering then starts at 1.
            adp_max_s.SelectCommand.CommandText = "SELECT max(r) FROM  sanad  where   code_s=@code_s and  date_s=@date_s and  salmali=@salmali"
            adp_max_s.SelectCommand.CommandType = CommandType.Text

            adp_max_s.Fill(ds_max_s, "sanad2")

            '-------------------------------------
            adp_max_s.SelectCommand.CommandText = "SELECT date_s,code_s FROM  sanad1  where  code_s=@code_s and  salmali=@salmali"
            ' The same three parameters stay attached. The header query ignores @date_s and
            ' matches on code and fiscal year only.
            adp_max_s.SelectCommand.CommandType = CommandType.Text

            ' Rows(0) assumes the voucher header exists. An unknown code leaves the table empty
            ' and throws.
            adp_max_s.Fill(ds_max_s, "sanad1")

            ' Compares the stored header date with the form date as trimmed text. Option Compare
            ' Text makes this comparison case-insensitive. On a mismatch nothing is written.
            If Trim(ds_max_s.Tables("sanad1").Rows(0).Item(0)) <> Trim(set_data.date_s) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

            '-------------------------------------
            cod_s = Val(ds_max_s.Tables("sanad1").Rows(0).Item(1).ToString)
            ' New lines continue after the existing ones. With rows 1 to 7 present, max is 7, so r
            ' becomes 8.
            r = Val(ds_max_s.Tables("sanad2").Rows(0).Item(0).ToString) + 1
        End If
        '--------------------------
        If sabt_new = True Then
            '----------------------------------
            adp_max_s.SelectCommand.Parameters.Clear()
            ' Only @salmali is needed for the new-voucher lookups, so any earlier parameters are
            ' cleared first.
            adp_max_s.SelectCommand.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
            adp_max_s.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali"
            adp_max_s.SelectCommand.CommandType = CommandType.Text
            adp_max_s.Fill(ds_max_s, "sanad")
            ' The dates are compared as strings, so the order is right only when dates are stored
            ' in one fixed-width year-first form. If the year has no headers, max is NULL and
            ' becomes "", which no non-empty date is less than, so the check passes. The check is
            ' skipped when Form_sanad_ha1a.TestControlDate is False.
            If set_data.date_s < ds_max_s.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate = True Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

            ' The next voucher code is one above the largest code in the fiscal year.
            adp_max_s.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"

            adp_max_s.SelectCommand.CommandType = CommandType.Text
            adp_max_s.Fill(ds_max_s, "sanad11")
            Dim NewCode As Integer
            ' An aggregate without GROUP BY always returns one row, so this branch is the one
            ' taken. An empty year gives NULL, then Val("") = 0, so NewCode = 1. A largest code of
            ' 41 gives 42.
            If ds_max_s.Tables("sanad11").Rows.Count > 0 Then
                NewCode = Val(ds_max_s.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                NewCode = 1
            End If


            '---------------------------------------------------------

            Dim adp_sanad As New SqlCommand

            adp_sanad.Connection = ClsFunction.setcon
            ' The header is written with taraz True, sabt_g False and sabt_m taken from
            ' SabtSanadN.
            adp_sanad.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            adp_sanad.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
            adp_sanad.Parameters.AddWithValue("@code_s", NewCode)
            adp_sanad.Parameters.AddWithValue("@date_s", set_data.date_s)
            adp_sanad.Parameters.AddWithValue("@sharh", set_data.Shart)
            adp_sanad.Parameters.AddWithValue("@taraz", True)
            adp_sanad.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            adp_sanad.Parameters.AddWithValue("@sabt_g", False)
            adp_sanad.Parameters.AddWithValue("@code_a", set_data.code_a)
            adp_sanad.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            adp_sanad.Parameters.AddWithValue("@code_b", set_data.code_b)
            adp_sanad.Parameters.AddWithValue("@code_da", set_data.code_da)
            adp_sanad.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            ' The header exists before any detail row is inserted. It is deleted again below if a
            ' source set turns out empty.
            adp_sanad.ExecuteNonQuery()
            ' Sets Atf on the new header to its own code, matching on code, fiscal year and the
            ' five code_* keys.
            objDbfunctions.FunQry("update sanad1 set Atf='" & NewCode & "'  where code_s='" & NewCode & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            '---------------------------------------------------------
            cod_s = NewCode
            ' A fresh voucher numbers its lines from 1.
            r = 1
        Else

        End If
        '-------------------------------------

        Dim dt_hm As New DataTable
        ' The table names do not match their contents. dt_moadel receives q1 (set one), dt_kasr
        ' receives q2 (set two), dt_h3 receives q3 and dt_h4 receives q4.
        Dim dt_moadel As New DataTable
        Dim dt_kasr As New DataTable
        Dim dt_h3 As New DataTable
        Dim dt_h4 As New DataTable

        ' Each query is set_data.Qury with its "*" replaced by a column list. The filter and table
        ' come from whatever set_data.Qury already holds.
        Dim q1 As String = ""
        Dim q2 As String = ""
        Dim q3 As String = ""
        Dim q4 As String = ""
        Dim q0 As String = ""

        ' q0 keeps the same filter but drops "order by r" and reads SoratjalaseTahvil1 instead of
        ' SoratjalaseTahvil2. Only its first row is used, for the Maf and Mka accounts and
        ' amounts.
        q0 = set_data.Qury.Replace("*", "code_a,code_g, g1, k1, m1, t11, t21, v11, v21, m11, m21, m31,g2, k2, m2, t12, t22, v12, v22, m12, m22, m32,MAf,MKa ").Replace("order by r", " ")
        q0 = q0.Replace("SoratjalaseTahvil2", "SoratjalaseTahvil1")

        Dim con As New SqlConnection

        ' The connection is shared with set_data and must already be open for ChangeDatabase.
        ' Every read up to the switch back runs against the fixed source database.
        con = set_data.con
        con.ChangeDatabase("mivirel")

        Dim adp0 As New SqlDataAdapter(q0, con)
        adp0.Fill(dt_hm)

        ' Maf and Mka stay 0 unless the first q0 row has a positive g1 or g2 account. Each nonzero
        ' value is posted as its own line and also folded into the set-two amounts.
        Dim Maf As Double = 0
        Dim Mka As Double = 0
        If dt_hm.Rows.Count > 0 Then
            If Val(Val(dt_hm.Rows(0).Item("g1").ToString)) > 0 Then Maf = Val(dt_hm.Rows(0).Item("MAf").ToString)
            If Val(Val(dt_hm.Rows(0).Item("g2").ToString)) > 0 Then Mka = Val(dt_hm.Rows(0).Item("MKa").ToString)
        End If
        ' Set one keeps tadad*mab_v as Mab and MabArzesh apart as MabAr, so the latter can be
        ' posted on a separate line.
        q1 = set_data.Qury.Replace("*", " code_a,code_g,code_h1,g1,k1,m1,t11,t21,code_v1,v11,v21,m11,m21,m31,(tadad*mab_v) as Mab  ,MabArzesh as MabAr ")
        ' Maf and Mka are pasted into the SQL as text. For one row with tadad 10, mab_v 500,
        ' MabArzesh 300, Maf 200 and Mka 50, Mab = 5000+300+200-50 = 5450. That credit plus the 50
        ' Mka line matches the 5000 + 300 + 200 debits.
        q2 = set_data.Qury.Replace("*", " code_a,code_g,code_h2,g2,k2,m2,t12,t22,code_v2,v12,v22,m12,m22,m32,(tadad*mab_v)+MabArzesh+" & Maf & "-" & Mka & " as Mab  ")
        ' Sets three and four have no code_v column, so a literal '0' is selected under that alias
        ' instead.
        q3 = set_data.Qury.Replace("*", " code_a,code_g,code_h3,g3,k3,m3,t13,t23,'0' as code_v3,v13,v23,m13,m23,m33,(tadad*mab_v)+MabArzesh as Mab  ")
        q4 = set_data.Qury.Replace("*", " code_a,code_g,code_h4,g4,k4,m4,t14,t24,'0' as code_v4,v14,v24,m14,m24,m34,(tadad*mab_v)+MabArzesh as Mab  ")

        ' Adapter names are mismatched as well: adp_hm fills dt_moadel, adp_moadel fills dt_kasr,
        ' and so on.
        Dim adp_hm As New SqlDataAdapter(q1, con)
        adp_hm.Fill(dt_moadel)

        Dim adp_moadel As New SqlDataAdapter(q2, con)
        adp_moadel.Fill(dt_kasr)
        Dim adp_kasr As New SqlDataAdapter(q3, con)
        adp_kasr.Fill(dt_h3)
        Dim adp_h3 As New SqlDataAdapter(q4, con)
        adp_h3.Fill(dt_h4)
        ' Back to the company database this connection (Fensaro's) was opened on, as the receipts' posting does.
        con.ChangeDatabase(Fensaro.set_data.databaseName)

        ' Posting is all-or-nothing across the four sets: if any one is empty, no detail row is
        ' written. Or evaluates every test.
        If dt_moadel.Rows.Count < 1 Or dt_kasr.Rows.Count < 1 Or dt_h3.Rows.Count < 1 Or dt_h4.Rows.Count < 1 Then
            If sabt_new = True Then
                ' Removes the header this call inserted. Only @code_s is added here; the other
                ' filter parameters are left to SetSanadFilter.
                Dim cmd_del As New SqlCommand("delete from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon)
                SetSanadFilter(cmd_del)
                cmd_del.Parameters.AddWithValue("@code_s", cod_s)
                cmd_del.ExecuteNonQuery()
            End If
            ' The form closes on this path in both modes. An extended voucher is left as it was.
            Me.Close()
            Exit Function
        End If

        '------------------------------------------

        For xx As Integer = 0 To dt_moadel.Rows.Count - 1

            ' Each set-one row becomes a debit line. It may be followed at once by its MabAr line,
            ' so r increments between the two.
            Dim adp2 As New SqlCommand
            adp2.Connection = ClsFunction.setcon
            adp2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,N'صورت تحویل')"
            adp2.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
            adp2.Parameters.AddWithValue("@code_s", cod_s)
            adp2.Parameters.AddWithValue("@r", r)
            adp2.Parameters.AddWithValue("@code_h", dt_moadel.Rows(xx).Item("code_h1").ToString.Trim)
            adp2.Parameters.AddWithValue("@code_g", Val(dt_moadel.Rows(xx).Item("g1").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_k", Val(dt_moadel.Rows(xx).Item("k1").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_m", Val(dt_moadel.Rows(xx).Item("m1").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_t", Val(dt_moadel.Rows(xx).Item("t11").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_mh", Trim(dt_moadel.Rows(xx).Item("code_v1").ToString.Trim))
            adp2.Parameters.AddWithValue("@sharh_articl", set_data.Shart)
            ' Math.Round defaults to banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
            adp2.Parameters.AddWithValue("@mab_bad", Math.Round(Val(dt_moadel.Rows(xx).Item("Mab").ToString.Trim)))
            adp2.Parameters.AddWithValue("@mab_bas", 0)
            ' code_h_m joins the account code and code_v1 as text, with no separator.
            adp2.Parameters.AddWithValue("@code_h_m", dt_moadel.Rows(xx).Item("code_h1").ToString.Trim & dt_moadel.Rows(xx).Item("code_v1").ToString.Trim)
            adp2.Parameters.AddWithValue("@sh_fish", "0")
            adp2.Parameters.AddWithValue("@code_a", set_data.code_a)
            adp2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            adp2.Parameters.AddWithValue("@code_b", set_data.code_b)
            adp2.Parameters.AddWithValue("@code_da", set_data.code_da)
            adp2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            adp2.Parameters.AddWithValue("@code_t2", Val(dt_moadel.Rows(xx).Item("t21").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_goroh", Val(dt_moadel.Rows(xx).Item("v11").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_zirgoroh", Val(dt_moadel.Rows(xx).Item("v21").ToString.Trim))
            ' sh_atf is code_a, then "00", then code_g, read as a number. For example code_a 12
            ' and code_g 7 give "12007", which is 12007.
            adp2.Parameters.AddWithValue("@sh_atf", Val(dt_moadel.Rows(xx).Item("code_a").ToString.Trim & "00" & dt_moadel.Rows(xx).Item("code_g").ToString.Trim))
            adp2.ExecuteNonQuery()

            ' Incrementing after every insert keeps row numbers consecutive in posting order.
            r += 1

            ' The separate MabAr line appears only when its rounded amount is above 0.
            If Math.Round(Val(dt_moadel.Rows(xx).Item("MabAr").ToString.Trim)) > 0 Then
                '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
                Dim dt_pf21 As New DataTable

                ' The account for the MabAr line comes from the pish_farz row with r=31 and a
                ' positive code_g for this year and these keys. Only the first such row is used.
                ' Without one, MabAr is not posted, even though set two's Mab still includes it.
                dt_pf21 = objDbfunctions.FunQry("select * from pish_farz  where code_g>0 and  r=31 and salmali=" & Trim(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt_pf21.Rows.Count > 0 Then

                    Dim code_hm As String = ""
                    Try
                        ' Any failure in this lookup is swallowed and leaves code_hm empty.
                        ' Posting continues either way.
                        code_hm = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(dt_pf21.Rows(0).Item("code_g").ToString) & "' and code_k='" & Val(dt_pf21.Rows(0).Item("code_k").ToString) & "' and code_m='" & Val(dt_pf21.Rows(0).Item("code_m").ToString) & "' and code_t='" & Val(dt_pf21.Rows(0).Item("code_t").ToString) & "' and code_t2='" & Val(dt_pf21.Rows(0).Item("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim
                    Catch ex As Exception

                    End Try

                    Dim adp2_1 As New SqlCommand
                    adp2_1.Connection = ClsFunction.setcon
                    adp2_1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,N'صورت تحویل')"

                    adp2_1.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                    adp2_1.Parameters.AddWithValue("@code_s", cod_s)
                    adp2_1.Parameters.AddWithValue("@r", r)
                    adp2_1.Parameters.AddWithValue("@code_h", dt_pf21.Rows(0).Item("code_h").ToString.Trim)
                    adp2_1.Parameters.AddWithValue("@code_g", Val(dt_pf21.Rows(0).Item("code_g").ToString.Trim))
                    adp2_1.Parameters.AddWithValue("@code_k", Val(dt_pf21.Rows(0).Item("code_k").ToString.Trim))
                    adp2_1.Parameters.AddWithValue("@code_m", Val(dt_pf21.Rows(0).Item("code_m").ToString.Trim))
                    adp2_1.Parameters.AddWithValue("@code_t", Val(dt_pf21.Rows(0).Item("code_t").ToString.Trim))
                    adp2_1.Parameters.AddWithValue("@code_mh", "0")
                    adp2_1.Parameters.AddWithValue("@sharh_articl", set_data.Shart)
                    ' The amount comes from the current set-one row. The account fields come from
                    ' pish_farz, and code_mh, code_goroh and code_zirgoroh are fixed at 0.
                    adp2_1.Parameters.AddWithValue("@mab_bad", Math.Round(Val(dt_moadel.Rows(xx).Item("MabAr").ToString.Trim)))
                    adp2_1.Parameters.AddWithValue("@mab_bas", 0)
                    adp2_1.Parameters.AddWithValue("@code_h_m", dt_pf21.Rows(0).Item("code_h").ToString.Trim)
                    adp2_1.Parameters.AddWithValue("@sh_fish", "0")
                    adp2_1.Parameters.AddWithValue("@code_a", set_data.code_a)
                    adp2_1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    adp2_1.Parameters.AddWithValue("@code_b", set_data.code_b)
                    adp2_1.Parameters.AddWithValue("@code_da", set_data.code_da)
                    adp2_1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    adp2_1.Parameters.AddWithValue("@code_t2", Val(dt_pf21.Rows(0).Item("code_t2").ToString.Trim))
                    adp2_1.Parameters.AddWithValue("@code_goroh", 0)
                    adp2_1.Parameters.AddWithValue("@code_zirgoroh", 0)
                    ' sh_atf is built from the set-one row, not from pish_farz, so this line links
                    ' to the same source as the line before it.
                    adp2_1.Parameters.AddWithValue("@sh_atf", Val(dt_moadel.Rows(xx).Item("code_a").ToString.Trim & "00" & dt_moadel.Rows(xx).Item("code_g").ToString.Trim))
                    adp2_1.ExecuteNonQuery()
                    r += 1
                End If
            End If


        Next

        ' Set-three rows become debit lines. Because code_v3 is the literal '0', code_h_m ends in
        ' "0".
        For x As Integer = 0 To dt_h3.Rows.Count - 1

            Dim adp3 As New SqlCommand
            adp3.Connection = ClsFunction.setcon
            adp3.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,N'صورت تحویل')"
            adp3.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
            adp3.Parameters.AddWithValue("@code_s", cod_s)
            adp3.Parameters.AddWithValue("@r", r)
            adp3.Parameters.AddWithValue("@code_h", dt_h3.Rows(x).Item("code_h3").ToString.Trim)
            adp3.Parameters.AddWithValue("@code_g", Val(dt_h3.Rows(x).Item("g3").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_k", Val(dt_h3.Rows(x).Item("k3").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_m", Val(dt_h3.Rows(x).Item("m3").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_t", Val(dt_h3.Rows(x).Item("t13").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_mh", Trim(dt_h3.Rows(x).Item("code_v3").ToString.Trim))
            adp3.Parameters.AddWithValue("@sharh_articl", set_data.Shart)
            ' Set three's Mab is tadad*mab_v+MabArzesh, the same formula set four posts as credit.
            adp3.Parameters.AddWithValue("@mab_bad", Math.Round(Val(dt_h3.Rows(x).Item("Mab").ToString.Trim)))
            adp3.Parameters.AddWithValue("@mab_bas", 0)
            adp3.Parameters.AddWithValue("@code_h_m", dt_h3.Rows(x).Item("code_h3").ToString.Trim & dt_h3.Rows(x).Item("code_v3").ToString.Trim)
            adp3.Parameters.AddWithValue("@sh_fish", "0")
            adp3.Parameters.AddWithValue("@code_a", set_data.code_a)
            adp3.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            adp3.Parameters.AddWithValue("@code_b", set_data.code_b)
            adp3.Parameters.AddWithValue("@code_da", set_data.code_da)
            adp3.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            adp3.Parameters.AddWithValue("@code_t2", Val(dt_h3.Rows(x).Item("t23").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_goroh", Val(dt_h3.Rows(x).Item("v13").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_zirgoroh", Val(dt_h3.Rows(x).Item("v23").ToString.Trim))
            adp3.Parameters.AddWithValue("@sh_atf", Val(dt_h3.Rows(x).Item("code_a").ToString.Trim & "00" & dt_h3.Rows(x).Item("code_g").ToString.Trim))
            adp3.ExecuteNonQuery()
            r += 1
        Next


        '-----------------------------------------------------
        If Maf > 0 Then
            ' The single Maf debit line uses the account g1/k1/m1/t11/t21 from the first q0 row.
            ' Its code_h is looked up in code_hasab for this year and these keys.
            Dim adp4_2 As New SqlCommand
            adp4_2.Connection = ClsFunction.setcon
            Dim code_h As String = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(dt_hm.Rows(0).Item("g1").ToString) & "' and code_k='" & Val(dt_hm.Rows(0).Item("k1").ToString) & "' and code_m='" & Val(dt_hm.Rows(0).Item("m1").ToString) & "' and code_t='" & Val(dt_hm.Rows(0).Item("t11").ToString) & "' and code_t2='" & Val(dt_hm.Rows(0).Item("t21").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim

            adp4_2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,N'صورت تحویل')"
            adp4_2.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
            adp4_2.Parameters.AddWithValue("@code_s", cod_s)
            adp4_2.Parameters.AddWithValue("@r", r)
            adp4_2.Parameters.AddWithValue("@code_h", code_h)
            adp4_2.Parameters.AddWithValue("@code_g", Val(dt_hm.Rows(0).Item("g1").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@code_k", Val(dt_hm.Rows(0).Item("k1").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@code_m", Val(dt_hm.Rows(0).Item("m1").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@code_t", Val(dt_hm.Rows(0).Item("t11").ToString.Trim))
            ' code_mh joins v11 and v21 as text and then reads the result as a number. For example
            ' "3" and "15" give 315, and code_h_m becomes code_h followed by "315".
            adp4_2.Parameters.AddWithValue("@code_mh", Val(Trim(dt_hm.Rows(0).Item("v11").ToString.Trim) & Trim(dt_hm.Rows(0).Item("v21").ToString.Trim)))
            adp4_2.Parameters.AddWithValue("@sharh_articl", set_data.Shart)
            ' Unlike the loop amounts, Maf is posted without Math.Round.
            adp4_2.Parameters.AddWithValue("@mab_bad", Maf)
            adp4_2.Parameters.AddWithValue("@mab_bas", 0)

            adp4_2.Parameters.AddWithValue("@code_h_m", code_h & Val(Trim(dt_hm.Rows(0).Item("v11").ToString.Trim) & Trim(dt_hm.Rows(0).Item("v21").ToString.Trim)).ToString)
            adp4_2.Parameters.AddWithValue("@sh_fish", "0")
            adp4_2.Parameters.AddWithValue("@code_a", set_data.code_a)
            adp4_2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            adp4_2.Parameters.AddWithValue("@code_b", set_data.code_b)
            adp4_2.Parameters.AddWithValue("@code_da", set_data.code_da)
            adp4_2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            adp4_2.Parameters.AddWithValue("@code_t2", Val(dt_hm.Rows(0).Item("t21").ToString.Trim))

            adp4_2.Parameters.AddWithValue("@code_goroh", Val(dt_hm.Rows(0).Item("v11").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@code_zirgoroh", Val(dt_hm.Rows(0).Item("v21").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@sh_atf", Val(dt_hm.Rows(0).Item("code_a").ToString.Trim & "00" & dt_hm.Rows(0).Item("code_g").ToString.Trim))
            adp4_2.ExecuteNonQuery()
            r += 1
        End If
        '------------------------------------------------
        If Mka > 0 Then
            ' The Mka line mirrors the Maf line but uses the second account columns from the first
            ' q0 row, and it posts the amount as a credit.
            Dim adp4_2 As New SqlCommand
            adp4_2.Connection = ClsFunction.setcon
            Dim code_h As String = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(dt_hm.Rows(0).Item("g2").ToString) & "' and code_k='" & Val(dt_hm.Rows(0).Item("k2").ToString) & "' and code_m='" & Val(dt_hm.Rows(0).Item("m2").ToString) & "' and code_t='" & Val(dt_hm.Rows(0).Item("t12").ToString) & "' and code_t2='" & Val(dt_hm.Rows(0).Item("t22").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim

            adp4_2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,N'صورت تحویل')"

            adp4_2.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
            adp4_2.Parameters.AddWithValue("@code_s", cod_s)
            adp4_2.Parameters.AddWithValue("@r", r)
            adp4_2.Parameters.AddWithValue("@code_h", code_h)
            adp4_2.Parameters.AddWithValue("@code_g", Val(dt_hm.Rows(0).Item("g2").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@code_k", Val(dt_hm.Rows(0).Item("k2").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@code_m", Val(dt_hm.Rows(0).Item("m2").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@code_t", Val(dt_hm.Rows(0).Item("t12").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@code_mh", Val(Trim(dt_hm.Rows(0).Item("v12").ToString.Trim) & Trim(dt_hm.Rows(0).Item("v22").ToString.Trim)))
            adp4_2.Parameters.AddWithValue("@sharh_articl", set_data.Shart)
            adp4_2.Parameters.AddWithValue("@mab_bad", 0)
            ' Mka is posted unrounded, on the credit side.
            adp4_2.Parameters.AddWithValue("@mab_bas", Mka)
            adp4_2.Parameters.AddWithValue("@code_h_m", code_h & Val(Trim(dt_hm.Rows(0).Item("v12").ToString.Trim) & Trim(dt_hm.Rows(0).Item("v22").ToString.Trim)).ToString)
            adp4_2.Parameters.AddWithValue("@sh_fish", "0")
            adp4_2.Parameters.AddWithValue("@code_a", set_data.code_a)
            adp4_2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            adp4_2.Parameters.AddWithValue("@code_b", set_data.code_b)
            adp4_2.Parameters.AddWithValue("@code_da", set_data.code_da)
            adp4_2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            adp4_2.Parameters.AddWithValue("@code_t2", Val(dt_hm.Rows(0).Item("t22").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@code_goroh", Val(dt_hm.Rows(0).Item("v12").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@code_zirgoroh", Val(dt_hm.Rows(0).Item("v22").ToString.Trim))
            adp4_2.Parameters.AddWithValue("@sh_atf", Val(dt_hm.Rows(0).Item("code_a").ToString.Trim & "00" & dt_hm.Rows(0).Item("code_g").ToString.Trim))
            adp4_2.ExecuteNonQuery()
            r += 1

        End If
        '------------------------------------------------
        For x As Integer = 0 To dt_kasr.Rows.Count - 1

            ' Set-two rows become credit lines. Each Mab already includes +Maf and -Mka from q2.
            Dim adp3 As New SqlCommand
            adp3.Connection = ClsFunction.setcon
            adp3.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,N'صورت تحویل')"
            adp3.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
            adp3.Parameters.AddWithValue("@code_s", cod_s)
            adp3.Parameters.AddWithValue("@r", r)
            adp3.Parameters.AddWithValue("@code_h", dt_kasr.Rows(x).Item("code_h2").ToString.Trim)
            adp3.Parameters.AddWithValue("@code_g", Val(dt_kasr.Rows(x).Item("g2").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_k", Val(dt_kasr.Rows(x).Item("k2").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_m", Val(dt_kasr.Rows(x).Item("m2").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_t", Val(dt_kasr.Rows(x).Item("t12").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_mh", Trim(dt_kasr.Rows(x).Item("code_v2").ToString.Trim))
            adp3.Parameters.AddWithValue("@sharh_articl", set_data.Shart)
            adp3.Parameters.AddWithValue("@mab_bad", 0)
            ' The credit is rounded to whole units with the same banker's rounding as the debits.
            adp3.Parameters.AddWithValue("@mab_bas", Math.Round(Val(dt_kasr.Rows(x).Item("Mab").ToString.Trim)))
            adp3.Parameters.AddWithValue("@code_h_m", dt_kasr.Rows(x).Item("code_h2").ToString.Trim & dt_kasr.Rows(x).Item("code_v2").ToString.Trim)
            adp3.Parameters.AddWithValue("@sh_fish", "0")
            adp3.Parameters.AddWithValue("@code_a", set_data.code_a)
            adp3.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            adp3.Parameters.AddWithValue("@code_b", set_data.code_b)
            adp3.Parameters.AddWithValue("@code_da", set_data.code_da)
            adp3.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            adp3.Parameters.AddWithValue("@code_t2", Val(dt_kasr.Rows(x).Item("t22").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_goroh", Val(dt_kasr.Rows(x).Item("v12").ToString.Trim))
            adp3.Parameters.AddWithValue("@code_zirgoroh", Val(dt_kasr.Rows(x).Item("v22").ToString.Trim))
            adp3.Parameters.AddWithValue("@sh_atf", Val(dt_kasr.Rows(x).Item("code_a").ToString.Trim & "00" & dt_kasr.Rows(x).Item("code_g").ToString.Trim))
            adp3.ExecuteNonQuery()
            r += 1

        Next
        '-----------------------------
        For x As Integer = 0 To dt_h4.Rows.Count - 1
            ' Set-four rows become credit lines, with code_mh fixed at '0' through the code_v4
            ' alias.
            Dim adp2 As New SqlCommand
            adp2.Connection = ClsFunction.setcon
            adp2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,N'صورت تحویل')"
            adp2.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
            adp2.Parameters.AddWithValue("@code_s", cod_s)
            adp2.Parameters.AddWithValue("@r", r)
            adp2.Parameters.AddWithValue("@code_h", dt_h4.Rows(x).Item("code_h4").ToString.Trim)
            adp2.Parameters.AddWithValue("@code_g", Val(dt_h4.Rows(x).Item("g4").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_k", Val(dt_h4.Rows(x).Item("k4").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_m", Val(dt_h4.Rows(x).Item("m4").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_t", Val(dt_h4.Rows(x).Item("t14").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_mh", Trim(dt_h4.Rows(x).Item("code_v4").ToString.Trim))
            adp2.Parameters.AddWithValue("@sharh_articl", set_data.Shart)
            adp2.Parameters.AddWithValue("@mab_bad", 0)
            ' Set four's credit uses the same formula as set three's debit, so for matching rows
            ' the two sides cancel.
            adp2.Parameters.AddWithValue("@mab_bas", Math.Round(Val(dt_h4.Rows(x).Item("Mab").ToString.Trim)))
            adp2.Parameters.AddWithValue("@code_h_m", dt_h4.Rows(x).Item("code_h4").ToString.Trim & dt_h4.Rows(x).Item("code_v4").ToString.Trim)
            adp2.Parameters.AddWithValue("@sh_fish", "0")
            adp2.Parameters.AddWithValue("@code_a", set_data.code_a)
            adp2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            adp2.Parameters.AddWithValue("@code_b", set_data.code_b)
            adp2.Parameters.AddWithValue("@code_da", set_data.code_da)
            adp2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            adp2.Parameters.AddWithValue("@code_t2", Val(dt_h4.Rows(x).Item("t24").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_goroh", Val(dt_h4.Rows(x).Item("v14").ToString.Trim))
            adp2.Parameters.AddWithValue("@code_zirgoroh", Val(dt_h4.Rows(x).Item("v24").ToString.Trim))
            adp2.Parameters.AddWithValue("@sh_atf", Val(dt_h4.Rows(x).Item("code_a").ToString.Trim & "00" & dt_h4.Rows(x).Item("code_g").ToString.Trim))
            adp2.ExecuteNonQuery()
            r += 1
        Next

        ' The voucher code reaches set_data.code_s only after every line is written. The early
        ' exits leave it unchanged.
        set_data.code_s = cod_s

        ' Drops the reference to the lookup DataSet, which is not used after this point.
        ds_max_s = Nothing
    End Function


End Class
