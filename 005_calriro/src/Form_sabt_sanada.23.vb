' Turns the income records of one DaramadTax entry into accounting voucher lines.
' sabt_Form_DaramadTax either opens a new voucher header in sanad1 or appends to the voucher
' selected in DataGridView2. It then writes debit lines, credit lines and up to two extra lines
' taken from pish_farz into sanad2. Input comes from the DaramadTax2 rows for the code in
' Form_DaramadTax.TextBox1 and from that form's text boxes and grid, and every query is narrowed
' by id_salmali and the code_a, code_sh, code_b, code_da and code_dy values. The running counter
' R_ numbers each article line in order, and its final value is written back to DaramadTax1 and
' DaramadTax2 to link the entry to the voucher.
Option Compare Text

Imports System.Data.SqlClient
Imports Fensaro.Fensaro
Imports Janus.Windows.GridEX

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True once all lines are written and the DaramadTax tables are linked to the voucher.
    ''' Returns False after showing a message when the date check fails, and also through the outer
    ''' Catch, which shows the text of any exception, including the ones rethrown below. The
    ''' sabt_new flag chooses between opening a new voucher and appending to an existing one.
    ''' Nothing here rolls back rows already inserted, so a failure part way through leaves earlier
    ''' header and article rows in place.
    ''' </summary>
    Function sabt_Form_DaramadTax() As Boolean
        Dim Data5, dd As DataTable
        Dim Adapter2 As SqlDataAdapter
        Dim command404 As SqlCommand
        Dim dataset2 As DataSet
        Dim CodeS_, R_, i, j, k, f, EntekhabNoeSharh As Integer
        Dim cmb_noesanad As Integer
        Dim CodeSNew As Integer

        Try
            Adapter2 = New SqlDataAdapter()
            dataset2 = New DataSet()
            Adapter2.SelectCommand = New SqlCommand()
            ' Adapter2 keeps one SelectCommand that is reused for several SELECTs below, so the
            ' shared scope parameters are added only once here. @code_s is added only in appending
            ' mode, which is the only mode whose queries use it.
            Adapter2.SelectCommand.Connection = ClsFunction.setcon()
            Adapter2.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            Adapter2.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
            Adapter2.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
            Adapter2.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
            Adapter2.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
            Adapter2.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
            ' CodeS_ holds the voucher number and R_ the next article row number. One of the two
            ' branches below sets both before any sanad2 insert runs.
            CodeS_ = 0
            R_ = 0
            Dim Data_Samat As DataTable = New DataTable
            ' If a samat row with SabtDateMSoratriz='1' exists for these codes, an existing
            ' voucher may take lines whose form date differs from the voucher's own date. Only the
            ' row count of this result is used.
            Data_Samat = objDbfunctions.FunQry(" select SabtDateMSoratriz from samat  where SabtDateMSoratriz='1' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If Not sabt_new Then

                ' In appending mode the voucher number comes from the first cell of
                ' DataGridView2's current row. A row must be selected; if CurrentRow is Nothing,
                ' the outer Catch reports the resulting error.
                Adapter2.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                Adapter2.SelectCommand.CommandText = "SELECT max(r) FROM  sanad  where  code_s=@code_s    and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                Adapter2.SelectCommand.CommandType = CommandType.Text
                ' Each Fill adds its result to dataset2 as a separately named table. The later
                ' Rows(0) reads depend on the names sanad2, sanad1, sanad and sanad11.
                Adapter2.Fill(dataset2, "sanad2")

                Adapter2.SelectCommand.CommandText = "SELECT date_s,code_s FROM  sanad1  where  code_s=@code_s     and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                Adapter2.SelectCommand.CommandType = CommandType.Text
                Adapter2.Fill(dataset2, "sanad1")

                ' Rows(0) requires the voucher header to exist in sanad1 for these codes. The
                ' dates are compared as trimmed text, so the same date written with a different
                ' number of digits counts as a mismatch.
                If Trim(CType(dataset2.Tables("sanad1").Rows(0).Item(0), String)) <> Trim(Form_DaramadTax.TextBox2.Text.Trim) And Data_Samat.Rows.Count = 0 Then
                    Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' No insert has run yet, so returning here leaves the database unchanged.
                    Return False
                Else
                    CodeS_ = Val(dataset2.Tables("sanad1").Rows(0).Item(1).ToString)
                    R_ = Val(dataset2.Tables("sanad2").Rows(0).Item(0).ToString) + 1
                End If
            End If
            If sabt_new = True Then
                ' In new-voucher mode, the latest date_s among the existing headers in this scope
                ' is read first.
                Adapter2.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Adapter2.SelectCommand.CommandType = CommandType.Text
                Adapter2.Fill(dataset2, "sanad")
                ' The check blocks the save only when Form_sanad_ha1a.TestControlDate returns
                ' True. VB's And evaluates both sides, so that function runs on every call.
                ' Because the comparison is textual, it follows chronological order only when both
                ' dates use the same fixed-width layout. With no earlier headers, MAX is NULL and
                ' its text is empty, so any nonempty form date passes.
                If Form_DaramadTax.TextBox2.Text.Trim < dataset2.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate() Then
                    Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' Exit Function returns the Boolean default False, so callers see the same
                    ' result as a failed save. The message has already been shown.
                    Exit Function
                End If
                ' The new voucher number is one past the highest existing code_s in this scope.
                Adapter2.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Adapter2.SelectCommand.CommandType = CommandType.Text
                Adapter2.Fill(dataset2, "sanad11")

                ' When no headers exist, MAX is NULL, Val of its empty text is 0, and CodeSNew
                ' becomes 1. If the highest existing code_s is 41, the new voucher gets 42.
                If dataset2.Tables("sanad11").Rows.Count > 0 Then
                    CodeSNew = Val(dataset2.Tables("sanad11").Rows(0).Item(0).ToString) + 1
                Else
                    CodeSNew = 1
                End If
                command404 = New SqlCommand
                command404.Connection = ClsFunction.setcon()
                ' The header takes its date from TextBox2 and its description from TextBox3. taraz
                ' is written as True, sabt_g as False, and sabt_m comes from SabtSanadN.
                command404.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                command404.Parameters.AddWithValue("@salmali", CType(id_salmali.ToString, Object))
                command404.Parameters.AddWithValue("@code_s", CodeSNew)
                command404.Parameters.AddWithValue("@date_s", Form_DaramadTax.TextBox2.Text.Trim())
                command404.Parameters.AddWithValue("@sharh", Form_DaramadTax.TextBox3.Text.Trim())
                command404.Parameters.AddWithValue("@taraz", True)
                command404.Parameters.AddWithValue("@sabt_m", SabtSanadN)
                command404.Parameters.AddWithValue("@sabt_g", False)
                command404.Parameters.AddWithValue("@code_a", code_a)
                command404.Parameters.AddWithValue("@code_sh", code_sh)
                command404.Parameters.AddWithValue("@code_b", code_b)
                command404.Parameters.AddWithValue("@code_da", code_da)
                command404.Parameters.AddWithValue("@code_dy", code_dy)
                Try

                    command404.ExecuteNonQuery()
                    ' After the header is inserted, its Atf column is set to the same number as
                    ' its code_s. An exception from either statement is rethrown to the outer
                    ' Catch, which reports it and returns False.
                    objDbfunctions.FunQry("update sanad1 set Atf='" & CodeSNew & "'  where code_s='" & CodeSNew & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                Catch ex As Exception
                    Throw
                End Try
                CodeS_ = CodeSNew
                ' A new voucher numbers its article rows from 1.
                R_ = 1
            Else

            End If

            Dim markazhazine As DataTable = New DataTable
            Dim hhvabasteh As DataTable = New DataTable

            Dim data_p2, data_p21 As New DataTable
            Dim Test_Code_GP1 As Boolean = False
            ' A samat row with CopyNameHesab='1' switches article descriptions from the TextBox3
            ' text to names looked up per account. Test_Code_GP1 keeps that choice for all three
            ' kinds of line written below.
            data_p21 = objDbfunctions.FunQry(" select CopyNameHesab from samat where CopyNameHesab='1' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If data_p21.Rows.Count > 0 Then

                Test_Code_GP1 = True

            End If


            ' Debit side. DaramadTax2 rows for the entry are grouped by the payment account
            ' columns code_hp to code_t2p plus gv, zv and mv1 to mv3, and each row's mab_pardakht
            ' is rounded before summing. Two rows paying 100.4 and 200.6 into one group give 100 +
            ' 201 = 301. The second argument to FillByCodeS is the value that goes with @code_s.
            data_p2 = FillByCodeS("select code_hp,code_gP,code_kP,code_mP,code_tP,code_t2P,sum(round(mab_pardakht,0)) as mab_bad,min(sharh_articl) as sharh_articl,sum(tadad) as tadad,gv,zv,mv1,mv2,mv3 from DaramadTax2 where      code_s=@code_s and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' group by  code_hp,code_gp,code_kp,code_mp,code_tp,code_t2p,gv,zv,mv1,mv2,mv3 ", Trim(Form_DaramadTax.TextBox1.Text))
            ' Each group becomes one sanad2 row numbered R_, with the amount in mab_bad and
            ' mab_bas set to 0.
            For j1 = 0 To data_p2.Rows.Count - 1


                Dim SharhAricle As String = ""
                Try

                    ' This is the description used when Test_Code_GP1 is set, read from
                    ' serch_hasab_vabaste by the account codes and the five group codes. Any
                    ' lookup error is ignored and leaves it empty.
                    SharhAricle = objDbfunctions.FunQry("select name_hv  from        serch_hasab_vabaste  where  code_g='" & Val(data_p2.Rows(j1).Item("code_gp").ToString()) & "' and code_k='" & Val(data_p2.Rows(j1).Item("code_kp").ToString()) & "' and code_m='" & Val(data_p2.Rows(j1).Item("code_mp").ToString()) & "' and code_t='" & Val(data_p2.Rows(j1).Item("code_tp").ToString()) & "' and code_t2='" & Val(data_p2.Rows(j1).Item("code_t2p").ToString()) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_groh='" & Val(data_p2.Rows(j1).Item("gv").ToString()) & "'  and code_zirgroh='" & Val(data_p2.Rows(j1).Item("zv").ToString()) & "'  and code_m1='" & Val(data_p2.Rows(j1).Item("mv1").ToString()) & "'   and code_m2='" & Val(data_p2.Rows(j1).Item("mv2").ToString()) & "'  and code_m3='" & Val(data_p2.Rows(j1).Item("mv3").ToString()) & "'   ", ClsFunction.DataType.String).ToString.Trim

                Catch ex As Exception

                End Try
                ' Code_mH stays '0' unless gv is positive. It is stored as code_mh on the line.
                Dim Code_mH As String = "0"

                Try
                    If Val(data_p2.Rows(j1).Item("gv").ToString()) > 0 Then

                        ' For group code 8 with NoeMali 1, the code is code_boje from
                        ' zirgroh_vabaste. Otherwise gv and zv are passed through Val and joined
                        ' as text: gv 3 and zv 12 give '312', and a zv of '05' contributes '5'.
                        If Val(data_p2.Rows(j1).Item("code_gp").ToString()) = 8 And NoeMali = 1 Then

                            Code_mH = objDbfunctions.FunQry("select code_boje  from        zirgroh_vabaste  where    salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_groh='" & Val(data_p2.Rows(j1).Item("gv").ToString()) & "'  and code_m='" & Val(data_p2.Rows(j1).Item("zv").ToString()) & "'  and code_m1='" & Val(data_p2.Rows(j1).Item("mv1").ToString()) & "'   and code_m2='" & Val(data_p2.Rows(j1).Item("mv2").ToString()) & "'  and code_m3='" & Val(data_p2.Rows(j1).Item("mv3").ToString()) & "'   ", ClsFunction.DataType.String).ToString.Trim
                        Else
                            Code_mH = Val(data_p2.Rows(j1).Item("gv").ToString()).ToString & Val(data_p2.Rows(j1).Item("zv").ToString()).ToString
                        End If


                    End If

                Catch ex As Exception
                End Try


                Dim Code_h As String = ""
                Try

                    ' code_h is the one lookup in this loop whose failure is rethrown, so a
                    ' failure here ends the whole save with a message.
                    Code_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(data_p2.Rows(j1).Item("code_gp").ToString()) & "' and code_k='" & Val(data_p2.Rows(j1).Item("code_kp").ToString()) & "' and code_m='" & Val(data_p2.Rows(j1).Item("code_mp").ToString()) & "' and code_t='" & Val(data_p2.Rows(j1).Item("code_tp").ToString()) & "' and code_t2='" & Val(data_p2.Rows(j1).Item("code_t2p").ToString()) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim

                Catch ex As Exception
                    Throw
                End Try
                Dim command5 As SqlCommand
                command5 = New SqlCommand
                command5.Connection = ClsFunction.setcon()
                ' Each insert builds its own command on a connection from ClsFunction.setcon.
                ' SqlClient binds the parameters by name, so the order of the AddWithValue calls
                ' does not matter.
                command5.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@code_m1,@code_m2,@code_m3)"

                command5.Parameters.AddWithValue("@salmali", CType(id_salmali.ToString, Object))
                command5.Parameters.AddWithValue("@code_s", CType(CodeS_, Object))
                command5.Parameters.AddWithValue("@r", CType(R_, Object))

                command5.Parameters.AddWithValue("@code_h", CType(Code_h, Object))

                command5.Parameters.AddWithValue("@code_g", CType(Val(data_p2.Rows(j1).Item("code_gp").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_k", CType(Val(data_p2.Rows(j1).Item("code_kp").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_m", CType(Val(data_p2.Rows(j1).Item("code_mp").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_t", CType(Val(data_p2.Rows(j1).Item("code_tp").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_mh", CType(Code_mH, Object))


                If Not Test_Code_GP1 Then
                    command5.Parameters.AddWithValue("@sharh_articl", CType(Form_DaramadTax.TextBox3.Text.Trim, Object))
                Else
                    command5.Parameters.AddWithValue("@sharh_articl", CType(SharhAricle, Object))
                End If
                ' Math.Round on a Double rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
                ' The SQL sum is already whole, so it normally passes through unchanged.
                command5.Parameters.AddWithValue("@mab_bad", CType(Math.Round(Val(data_p2.Rows(j1).Item("mab_bad").ToString().Trim())), Object))

                command5.Parameters.AddWithValue("@mab_bas", CType(0, Object))

                ' On debit lines, code_h_m is the group's raw code_hp. Credit lines instead build
                ' it from code_h and Code_mH.
                command5.Parameters.AddWithValue("@code_h_m", CType(data_p2.Rows(j1).Item("code_hp").ToString().Trim(), Object))


                command5.Parameters.AddWithValue("@sh_fish", CType("0", Object))
                command5.Parameters.AddWithValue("@code_a", CType(code_a, Object))
                command5.Parameters.AddWithValue("@code_sh", CType(code_sh, Object))
                command5.Parameters.AddWithValue("@code_b", CType(code_b, Object))
                command5.Parameters.AddWithValue("@code_da", CType(code_da, Object))
                command5.Parameters.AddWithValue("@code_dy", CType(code_dy, Object))
                command5.Parameters.AddWithValue("@code_t2", CType(Val(data_p2.Rows(j1).Item("code_t2p").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_goroh", CType(Val(data_p2.Rows(j1).Item("gv").ToString()), Object))
                command5.Parameters.AddWithValue("@code_zirgoroh", CType(Val(data_p2.Rows(j1).Item("zv").ToString()), Object))
                command5.Parameters.AddWithValue("@sh_atf", CType(Form_DaramadTax.TextBox1.Text.Trim, Object))
                ' Every line this method writes gets the same fixed noe_atf label, and sh_atf
                ' carries the entry code from TextBox1.
                command5.Parameters.AddWithValue("@noe_atf", CType("درآمد پایانه", Object))
                command5.Parameters.AddWithValue("@code_m1", CType(Val(data_p2.Rows(j1).Item("mv1").ToString()), Object))
                command5.Parameters.AddWithValue("@code_m2", CType(Val(data_p2.Rows(j1).Item("mv2").ToString()), Object))
                command5.Parameters.AddWithValue("@code_m3", CType(Val(data_p2.Rows(j1).Item("mv3").ToString()), Object))


                Try
                    ' A failed debit insert is swallowed. R_ still advances below, so that row
                    ' number is skipped rather than reused.
                    command5.ExecuteNonQuery()

                    ' Only after a successful insert, and only for group 8 lines with NoeMali 1
                    ' and a positive gv, a row is added to sanad2markazhazine under the same
                    ' code_s and r with the amount negated: mab_bad 1250 is stored as -1250.
                    ' Errors in this step are swallowed as well.
                    If Val(data_p2.Rows(j1).Item("code_gp").ToString()) = 8 And NoeMali = 1 And Val(data_p2.Rows(j1).Item("gv").ToString()) > 0 Then

                        objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & CodeS_ & " as  code_s, '" & Val(R_) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, '" & Val(data_p2.Rows(j1).Item("gv").ToString().Trim()) & "' as code_goroh, '" & Val(data_p2.Rows(j1).Item("zv").ToString().Trim()) & "' as code_zirgoroh, '" & (-1 * Math.Round(Val(data_p2.Rows(j1).Item("mab_bad").ToString().Trim()))).ToString & "' as  mab, '" & Val(data_p2.Rows(j1).Item("mv1").ToString().Trim()) & "' as code_m1, '" & Val(data_p2.Rows(j1).Item("mv2").ToString().Trim()) & "' as code_m2,'" & Val(data_p2.Rows(j1).Item("mv3").ToString().Trim()) & "'  as  code_m3 ", ClsFunction.DataType.DataTable)

                    End If

                Catch ex As Exception
                End Try
                ' R_ advances once per debit group, whether or not its insert succeeded.
                R_ = R_ + 1


            Next

            ' A samat row with SabtSortAglam='1' selects one credit line per DaramadTax2 row,
            ' keeping each row's r. Otherwise rows are grouped by account and group codes with r
            ' set to 0, and the cost-allocation step below uses that 0 to pick its query.
            hhvabasteh = objDbfunctions.FunQry(" select * from samat where SabtSortAglam='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If hhvabasteh.Rows.Count > 0 Then

                ' In ungrouped mode the amount is mab_bad times tadad with no rounding in SQL;
                ' rounding happens at insert. A row with mab_bad 15000 and tadad 3 credits 45000.
                data_p2 = FillByCodeS("select code_h,code_g,code_k,code_m,code_t,code_t2,(mab_bad*tadad) as mab_bad,(sharh_articl) as sharh_articl,(tadad) as tadad,code_m1,code_m2,code_m3,code_goroh,code_zirgoroh,r from DaramadTax2 where     code_s=@code_s and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Trim(Form_DaramadTax.TextBox1.Text))


            Else
                ' In grouped mode each row's product is rounded before summing, and
                ' min(sharh_articl) picks one description per group.
                data_p2 = FillByCodeS("select code_h,code_g,code_k,code_m,code_t,code_t2,sum(round(mab_bad*tadad,0)) as mab_bad,min(sharh_articl) as sharh_articl,sum(tadad) as tadad,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3,0 as r from DaramadTax2 where      code_s=@code_s and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' group by  code_h,code_g,code_k,code_m,code_t,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3 ", Trim(Form_DaramadTax.TextBox1.Text))

            End If

            ' Credit side. Each result row becomes one sanad2 row with the amount in mab_bas and
            ' mab_bad set to 0, numbered on from where the debit lines stopped.
            For j2 = 0 To data_p2.Rows.Count - 1

                Dim Code_h As String = ""
                Dim name_m As String = ""
                Dim Code_mH As String = ""
                Try

                    ' code_h and name_m come from code_hasab by the row's account codes. When
                    ' code_goroh is positive, Code_mH and name_m are replaced with values from
                    ' zirgroh_vabaste. All four lookups share one Catch that ignores errors, so a
                    ' failure keeps whatever was read before it, possibly empty strings.
                    Code_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(data_p2.Rows(j2).Item("code_g").ToString()) & "' and code_k='" & Val(data_p2.Rows(j2).Item("code_k").ToString()) & "' and code_m='" & Val(data_p2.Rows(j2).Item("code_m").ToString()) & "' and code_t='" & Val(data_p2.Rows(j2).Item("code_t").ToString()) & "' and code_t2='" & Val(data_p2.Rows(j2).Item("code_t2").ToString()) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim

                    name_m = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(data_p2.Rows(j2).Item("code_g").ToString()) & "' and code_k='" & Val(data_p2.Rows(j2).Item("code_k").ToString()) & "' and code_m='" & Val(data_p2.Rows(j2).Item("code_m").ToString()) & "' and code_t='" & Val(data_p2.Rows(j2).Item("code_t").ToString()) & "' and code_t2='" & Val(data_p2.Rows(j2).Item("code_t2").ToString()) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim
                    If Val(data_p2.Rows(j2).Item("code_goroh").ToString()) > 0 Then
                        Code_mH = objDbfunctions.FunQry("select code_boje  from zirgroh_vabaste  where  code_groh='" & Val(data_p2.Rows(j2).Item("code_goroh").ToString()) & "' and code_m='" & Val(data_p2.Rows(j2).Item("code_zirgoroh").ToString()) & "' and code_m1='" & Val(data_p2.Rows(j2).Item("code_m1").ToString()) & "' and code_m2='" & Val(data_p2.Rows(j2).Item("code_m2").ToString()) & "' and code_m3='" & Val(data_p2.Rows(j2).Item("code_m3").ToString()) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim

                        name_m = objDbfunctions.FunQry("select name_m  from zirgroh_vabaste  where  code_groh='" & Val(data_p2.Rows(j2).Item("code_goroh").ToString()) & "' and code_m='" & Val(data_p2.Rows(j2).Item("code_zirgoroh").ToString()) & "' and code_m1='" & Val(data_p2.Rows(j2).Item("code_m1").ToString()) & "' and code_m2='" & Val(data_p2.Rows(j2).Item("code_m2").ToString()) & "' and code_m3='" & Val(data_p2.Rows(j2).Item("code_m3").ToString()) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim
                    End If

                Catch ex As Exception

                End Try

                Dim command5 As SqlCommand
                command5 = New SqlCommand
                command5.Connection = ClsFunction.setcon()
                command5.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@code_m1,@code_m2,@code_m3)"

                command5.Parameters.AddWithValue("@salmali", CType(id_salmali.ToString, Object))
                command5.Parameters.AddWithValue("@code_s", CType(CodeS_, Object))
                command5.Parameters.AddWithValue("@r", CType(R_, Object))


                command5.Parameters.AddWithValue("@code_h", CType(Code_h, Object))
                command5.Parameters.AddWithValue("@code_g", CType(Val(data_p2.Rows(j2).Item("code_g").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_k", CType(Val(data_p2.Rows(j2).Item("code_k").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_m", CType(Val(data_p2.Rows(j2).Item("code_m").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_t", CType(Val(data_p2.Rows(j2).Item("code_t").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_mh", CType(Code_mH, Object))


                ' Descriptions are chosen in this order. With CheckBoxX2 checked, each line keeps
                ' its own sharh_articl. Otherwise the line gets the TextBox3 text, or name_m when
                ' Test_Code_GP1 is set.
                If Form_DaramadTax.CheckBoxX2.Checked Then
                    command5.Parameters.AddWithValue("@sharh_articl", CType(Trim(data_p2.Rows(j2).Item("sharh_articl").ToString().Trim()), Object))
                Else
                    If Not Test_Code_GP1 Then
                        command5.Parameters.AddWithValue("@sharh_articl", CType(Form_DaramadTax.TextBox3.Text.Trim, Object))
                    Else
                        command5.Parameters.AddWithValue("@sharh_articl", CType(name_m, Object))
                    End If
                End If


                command5.Parameters.AddWithValue("@mab_bad", CType(0, Object))

                command5.Parameters.AddWithValue("@mab_bas", CType(Math.Round(Val(data_p2.Rows(j2).Item("mab_bad").ToString().Trim())), Object))


                ' code_h_m joins Code_h and Code_mH as text. When Code_mH is empty, the result is
                ' code_h alone.
                command5.Parameters.AddWithValue("@code_h_m", CType(Code_h & Code_mH, Object))


                command5.Parameters.AddWithValue("@sh_fish", CType("0", Object))
                command5.Parameters.AddWithValue("@code_a", CType(code_a, Object))
                command5.Parameters.AddWithValue("@code_sh", CType(code_sh, Object))
                command5.Parameters.AddWithValue("@code_b", CType(code_b, Object))
                command5.Parameters.AddWithValue("@code_da", CType(code_da, Object))
                command5.Parameters.AddWithValue("@code_dy", CType(code_dy, Object))
                command5.Parameters.AddWithValue("@code_t2", CType(Val(data_p2.Rows(j2).Item("code_t2").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_goroh", CType(Val(data_p2.Rows(j2).Item("code_goroh").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_zirgoroh", CType(Val(data_p2.Rows(j2).Item("code_zirgoroh").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@sh_atf", CType(Form_DaramadTax.TextBox1.Text.Trim, Object))
                command5.Parameters.AddWithValue("@noe_atf", CType("درآمد پایانه", Object))
                command5.Parameters.AddWithValue("@code_m1", CType(Val(data_p2.Rows(j2).Item("code_m1").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_m2", CType(Val(data_p2.Rows(j2).Item("code_m2").ToString().Trim()), Object))
                command5.Parameters.AddWithValue("@code_m3", CType(Val(data_p2.Rows(j2).Item("code_m3").ToString().Trim()), Object))
                Try
                    ' Unlike in the debit loop, a failed credit insert is rethrown and aborts the
                    ' save through the outer Catch.
                    command5.ExecuteNonQuery()
                Catch ex As Exception
                    Throw
                End Try
                ' VB gives And precedence over Or, so this reads as (group 8 with NoeMali 1) or
                ' (group 7 with NoeMali 3). In both cases code_goroh must also be positive.
                If (Val(data_p2.Rows(j2).Item("code_g").ToString()) = 8 And NoeMali = 1 Or Val(data_p2.Rows(j2).Item("code_g").ToString()) = 7 And NoeMali = 3) And Val(data_p2.Rows(j2).Item("code_goroh").ToString()) > 0 Then
                    ' When r is 0 (grouped mode), nonzero allocations are summed from
                    ' sanad2markazhazines over every DaramadTax2 row whose codes match this group.
                    ' When r is a real row number, that row's own nonzero allocations are read
                    ' directly.
                    If Val(data_p2.Rows(j2).Item("r").ToString()) = 0 Then
                        markazhazine = FillByCodeS("select code_goroh, code_zirgoroh, code_m1, code_m2, code_m3, sum(mab) as mab  FROM            sanad2markazhazines   where mab<>0 and   code_s=@code_s and  r in(select r from  DaramadTax2 where      code_s=@code_s and code_g='" & Val(data_p2.Rows(j2).Item("code_g").ToString()) & "' and code_k='" & Val(data_p2.Rows(j2).Item("code_k").ToString()) & "' and code_m='" & Val(data_p2.Rows(j2).Item("code_m").ToString()) & "' and code_t='" & Val(data_p2.Rows(j2).Item("code_t").ToString()) & "' and code_t2='" & Val(data_p2.Rows(j2).Item("code_t2").ToString()) & "' and code_goroh='" & Val(data_p2.Rows(j2).Item("code_goroh").ToString()) & "' and code_zirgoroh='" & Val(data_p2.Rows(j2).Item("code_zirgoroh").ToString()) & "' and code_m1='" & Val(data_p2.Rows(j2).Item("code_m1").ToString()) & "' and code_m2='" & Val(data_p2.Rows(j2).Item("code_m2").ToString()) & "' and code_m3='" & Val(data_p2.Rows(j2).Item("code_m3").ToString()) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')  and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' group by code_goroh, code_zirgoroh, code_m1, code_m2, code_m3 ", Trim(Form_DaramadTax.TextBox1.Text))
                    Else
                        markazhazine = FillByCodeS("select code_goroh, code_zirgoroh, code_m1, code_m2, code_m3, mab  FROM            sanad2markazhazines   where  mab<>0 and  code_s=@code_s and  r='" & Val(data_p2.Rows(j2).Item("r").ToString()) & "'  and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", Trim(Form_DaramadTax.TextBox1.Text))

                    End If
                    If markazhazine.Rows.Count > 0 Then
                        For i3 = 0 To markazhazine.Rows.Count - 1
                            ' Each allocation found is copied into sanad2markazhazine under this
                            ' voucher's number and the current R_, so it attaches to the credit
                            ' line just inserted. The amount is rounded but keeps its sign.
                            objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & CodeS_ & " as  code_s, '" & Val(R_) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, '" & Val(markazhazine.Rows(i3).Item("code_goroh").ToString().Trim()) & "' as code_goroh, '" & Val(markazhazine.Rows(i3).Item("code_zirgoroh").ToString().Trim()) & "' as code_zirgoroh, '" & Math.Round(Val(markazhazine.Rows(i3).Item("mab").ToString().Trim())) & "' as  mab, '" & Val(markazhazine.Rows(i3).Item("code_m1").ToString().Trim()) & "' as code_m1, '" & Val(markazhazine.Rows(i3).Item("code_m2").ToString().Trim()) & "' as code_m2,'" & Val(markazhazine.Rows(i3).Item("code_m3").ToString().Trim()) & "'  as  code_m3 ", ClsFunction.DataType.DataTable)
                        Next

                    End If
                End If
                ' R_ advances once per credit line.
                R_ = R_ + 1
            Next
            ' j keeps the last row number used by the debit and credit lines, before the two
            ' optional lines below. It is handed to Form_DaramadTax.RSanad at the end.
            j = R_ - 1
            ' Thousands separators are removed before Val, so '1,250' gives 1250. Only a positive
            ' value adds this extra line.
            If Val(Replace(Form_DaramadTax.TextboxX_fensaro3.Text, ",", "")) > 0 Then
                ' The account for this extra line is the pish_farz row with r=31 and a positive
                ' code_g. data_p2 is reused here because the credit rows are no longer needed.
                data_p2 = objDbfunctions.FunQry("select * from pish_farz  where code_g>0 and  r=31 and salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                Dim sumtadad As Double = 0
                ' The credited amount is the sum of column 12 over every row of
                ' Form_DaramadTax.DataGridView1, not the text box value. For rows holding 400, 0
                ' and 600, the line credits 1000. The line needs both a pish_farz row and a
                ' positive sum.
                For i = 0 To Form_DaramadTax.DataGridView1.Rows.Count - 1
                    sumtadad = sumtadad + Val(Form_DaramadTax.DataGridView1.Rows(i).Cells(12).Value.ToString())
                Next
                If data_p2.Rows.Count > 0 And sumtadad > 0 Then
                    Dim SharhArticl As String = ""
                    Try

                        SharhArticl = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(data_p2.Rows(0).Item("code_g").ToString()) & "' and code_k='" & Val(data_p2.Rows(0).Item("code_k").ToString()) & "' and code_m='" & Val(data_p2.Rows(0).Item("code_m").ToString()) & "' and code_t='" & Val(data_p2.Rows(0).Item("code_t").ToString()) & "' and code_t2='" & Val(data_p2.Rows(0).Item("code_t2").ToString()) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim

                    Catch ex As Exception
                    End Try

                    Dim command5123 As SqlCommand
                    command5123 = New SqlCommand
                    command5123.Connection = ClsFunction.setcon()
                    command5123.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                    command5123.Parameters.AddWithValue("@salmali", CType(id_salmali.ToString, Object))
                    command5123.Parameters.AddWithValue("@code_s", CType(CodeS_, Object))
                    command5123.Parameters.AddWithValue("@r", CType(R_, Object))


                    ' The account codes and code_h_m come straight from the pish_farz row.
                    ' code_mh, code_goroh and code_zirgoroh are fixed at 0, and this insert has no
                    ' code_m1 to code_m3 columns.
                    command5123.Parameters.AddWithValue("@code_h", CType(data_p2.Rows(0).Item("code_h").ToString().Trim(), Object))
                    command5123.Parameters.AddWithValue("@code_g", CType(Val(data_p2.Rows(0).Item("code_g").ToString().Trim()), Object))
                    command5123.Parameters.AddWithValue("@code_k", CType(Val(data_p2.Rows(0).Item("code_k").ToString().Trim()), Object))
                    command5123.Parameters.AddWithValue("@code_m", CType(Val(data_p2.Rows(0).Item("code_m").ToString().Trim()), Object))
                    command5123.Parameters.AddWithValue("@code_t", CType(Val(data_p2.Rows(0).Item("code_t").ToString().Trim()), Object))
                    command5123.Parameters.AddWithValue("@code_mh", CType("0", Object))


                    If Not Test_Code_GP1 Then
                        command5123.Parameters.AddWithValue("@sharh_articl", CType(Form_DaramadTax.TextBox3.Text.Trim, Object))
                    Else
                        command5123.Parameters.AddWithValue("@sharh_articl", CType(SharhArticl, Object))
                    End If

                    command5123.Parameters.AddWithValue("@mab_bad", CType(0, Object))

                    command5123.Parameters.AddWithValue("@mab_bas", CType(sumtadad, Object))


                    command5123.Parameters.AddWithValue("@code_h_m", CType(data_p2.Rows(0).Item("code_h").ToString().Trim(), Object))


                    command5123.Parameters.AddWithValue("@sh_fish", CType("0", Object))
                    command5123.Parameters.AddWithValue("@code_a", CType(code_a, Object))
                    command5123.Parameters.AddWithValue("@code_sh", CType(code_sh, Object))
                    command5123.Parameters.AddWithValue("@code_b", CType(code_b, Object))
                    command5123.Parameters.AddWithValue("@code_da", CType(code_da, Object))
                    command5123.Parameters.AddWithValue("@code_dy", CType(code_dy, Object))
                    command5123.Parameters.AddWithValue("@code_t2", CType(Val(data_p2.Rows(0).Item("code_t2").ToString().Trim()), Object))
                    command5123.Parameters.AddWithValue("@code_goroh", CType(0, Object))
                    command5123.Parameters.AddWithValue("@code_zirgoroh", CType(0, Object))
                    command5123.Parameters.AddWithValue("@sh_atf", CType(Form_DaramadTax.TextBox1.Text.Trim, Object))
                    command5123.Parameters.AddWithValue("@noe_atf", CType("درآمد پایانه", Object))
                    Try
                        ' Insert failures are ignored here, and R_ still advances afterwards.
                        command5123.ExecuteNonQuery()

                    Catch ex As Exception
                    End Try
                    R_ = R_ + 1
                End If

            End If
            If Val(Replace(Form_DaramadTax.TextboxX_fensaro2.Text, ",", "")) > 0 Then
                ' Same pattern as the r=31 line, using pish_farz row r=32 and grid column 10. This
                ' sum is written as a debit in mab_bad rather than a credit.
                data_p2 = objDbfunctions.FunQry("select * from pish_farz  where code_g>0 and  r=32 and salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                Dim SUmDareya As Double = 0
                For i = 0 To Form_DaramadTax.DataGridView1.Rows.Count - 1
                    ' For column 10 values of 250 and 750, the debit line carries 1000. An empty
                    ' or non-numeric cell counts as 0 through Val.
                    SUmDareya = SUmDareya + Val(Form_DaramadTax.DataGridView1.Rows(i).Cells(10).Value.ToString())
                Next
                If data_p2.Rows.Count > 0 And SUmDareya > 0 Then
                    Dim SharhArticl As String = ""
                    Try

                        SharhArticl = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(data_p2.Rows(0).Item("code_g").ToString()) & "' and code_k='" & Val(data_p2.Rows(0).Item("code_k").ToString()) & "' and code_m='" & Val(data_p2.Rows(0).Item("code_m").ToString()) & "' and code_t='" & Val(data_p2.Rows(0).Item("code_t").ToString()) & "' and code_t2='" & Val(data_p2.Rows(0).Item("code_t2").ToString()) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim

                    Catch ex As Exception
                    End Try

                    Dim command51 As SqlCommand
                    command51 = New SqlCommand
                    command51.Connection = ClsFunction.setcon()
                    command51.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                    command51.Parameters.AddWithValue("@salmali", CType(id_salmali.ToString, Object))
                    command51.Parameters.AddWithValue("@code_s", CType(CodeS_, Object))
                    command51.Parameters.AddWithValue("@r", CType(R_, Object))


                    command51.Parameters.AddWithValue("@code_h", CType(data_p2.Rows(0).Item("code_h").ToString().Trim(), Object))
                    command51.Parameters.AddWithValue("@code_g", CType(Val(data_p2.Rows(0).Item("code_g").ToString().Trim()), Object))
                    command51.Parameters.AddWithValue("@code_k", CType(Val(data_p2.Rows(0).Item("code_k").ToString().Trim()), Object))
                    command51.Parameters.AddWithValue("@code_m", CType(Val(data_p2.Rows(0).Item("code_m").ToString().Trim()), Object))
                    command51.Parameters.AddWithValue("@code_t", CType(Val(data_p2.Rows(0).Item("code_t").ToString().Trim()), Object))
                    command51.Parameters.AddWithValue("@code_mh", CType("0", Object))


                    If Not Test_Code_GP1 Then
                        command51.Parameters.AddWithValue("@sharh_articl", CType(Form_DaramadTax.TextBox3.Text.Trim, Object))
                    Else
                        command51.Parameters.AddWithValue("@sharh_articl", CType(SharhArticl, Object))
                    End If


                    command51.Parameters.AddWithValue("@mab_bad", CType(SUmDareya, Object))

                    command51.Parameters.AddWithValue("@mab_bas", CType(0, Object))
                    command51.Parameters.AddWithValue("@code_h_m", CType(data_p2.Rows(0).Item("code_h").ToString().Trim(), Object))


                    command51.Parameters.AddWithValue("@sh_fish", CType("0", Object))
                    command51.Parameters.AddWithValue("@code_a", CType(code_a, Object))
                    command51.Parameters.AddWithValue("@code_sh", CType(code_sh, Object))
                    command51.Parameters.AddWithValue("@code_b", CType(code_b, Object))
                    command51.Parameters.AddWithValue("@code_da", CType(code_da, Object))
                    command51.Parameters.AddWithValue("@code_dy", CType(code_dy, Object))
                    command51.Parameters.AddWithValue("@code_t2", CType(Val(data_p2.Rows(0).Item("code_t2").ToString().Trim()), Object))
                    command51.Parameters.AddWithValue("@code_goroh", CType(0, Object))
                    command51.Parameters.AddWithValue("@code_zirgoroh", CType(0, Object))
                    command51.Parameters.AddWithValue("@sh_atf", CType(Form_DaramadTax.TextBox1.Text.Trim, Object))
                    command51.Parameters.AddWithValue("@noe_atf", CType("درآمد پایانه", Object))
                    Try

                        command51.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    R_ = R_ + 1
                End If

            End If
            Dim command55 As SqlCommand
            command55 = New SqlCommand
            command55.Connection = ClsFunction.setcon()
            command55.CommandText = " update DaramadTax1 set IdSanad=@IdSanad,RSanad=@RSanad where code_s=@code_s and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            command55.CommandType = CommandType.Text

            command55.Parameters.AddWithValue("@IdSanad", CType(CodeS_, Object))
            command55.Parameters.AddWithValue("@RSanad", CType(R_, Object))
            command55.Parameters.AddWithValue("@code_s", Trim(Form_DaramadTax.TextBox1.Text))
            command55.Parameters.AddWithValue("@salmali", CType(id_salmali, String))
            command55.Parameters.AddWithValue("@code_a", code_a)
            command55.Parameters.AddWithValue("@code_sh", code_sh)
            command55.Parameters.AddWithValue("@code_b", code_b)
            command55.Parameters.AddWithValue("@code_da", code_da)
            command55.Parameters.AddWithValue("@code_dy", code_dy)


            ' This update has no local Try, so any error goes to the outer Catch.
            command55.ExecuteNonQuery()

            Form_DaramadTax.t4.Text = CType(CodeS_, String)
            ' The form shows the voucher number in t4 and receives j, the last debit or credit
            ' row, as RSanad, while the tables store R_.
            Form_DaramadTax.RSanad = j

            ' Every DaramadTax2 row of the entry gets the same RSanad and voucher number, and
            ' Entekhab is reset to '0'.
            FillByCodeS("update  DaramadTax2 set RSanad='" & R_ & "',code_ssanad='" & CodeS_ & "' ,Entekhab='0' where     code_s=@code_s and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Trim(Form_DaramadTax.TextBox1.Text))


            ' Each successful save increments NumberEdit, and IdSanad is written again with the
            ' same value as above.
            FillByCodeS("update  DaramadTax1 set NumberEdit=NumberEdit+1, IdSanad='" & CodeS_ & "' where     code_s=@code_s and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Trim(Form_DaramadTax.TextBox1.Text))

            ' db_show runs only after every write above has finished.
            Form_DaramadTax.db_show()
            dataset2 = Nothing
            Return True
        Catch ex As Exception
            ' Any exception, including the rethrown ones, is shown with its message text, and the
            ' method returns False. Rows written before the error stay in the tables.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End Try

    End Function

End Class
