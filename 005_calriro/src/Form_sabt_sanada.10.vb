' Posts an approved budget total as an accounting voucher, using the totals shown on
' Form_Budget_Mosavab_Daramad1. It checks that two totals match, then either creates a new header
' row in sanad1 or picks the voucher selected in DataGridView2, and writes one debit line and one
' credit line into sanad2. Every query is scoped by id_salmali and code_a through code_dy through
' SetSanadFilter. SetSanadFilter clears the parameter list, so it must run before the per-query
' parameters are added. The form fields sabt_new, date_roze and code_dy choose the path. If the
' credit insert fails, the debit line just written is deleted.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports calriro.modPublic

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private Sub SetSanadFilter(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
    End Sub

    ''' <summary>
    ''' Posts the approved budget total as one debit line and one credit line in a voucher. It
    ''' creates a new voucher when sabt_new is True and otherwise appends to the voucher selected in
    ''' DataGridView2. It returns False on every validation exit and True once both inserts have
    ''' been saved.
    ''' </summary>
    Private Function sabt_Form_Budget_Khartablebodjekholase() As Boolean
        Dim dt As DataTable
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        ' The result starts as False, so every Exit Function below returns False, including the
        ' one in the first Catch.
        sabt_Form_Budget_Khartablebodjekholase = False
        ' set_jammablag runs while code_dy is "0". Every query and insert after it uses code_dy
        ' "1".
        code_dy = "0"
        Form_Budget_Mosavab_Daramad1.set_jammablag()
        code_dy = "1"

        Dim tum As Integer

        ' Both totals are read after removing thousands separators. For example, "1,200" and
        ' "1,200" both become 1200 and pass. A zero X3 total or any mismatch stops the posting.
        If Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) <> Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX1.Text, ",", "")) Or Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "جمع هزینه و درآمد براربر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg_show()

            Exit Function
        End If
        da = New SqlDataAdapter
        ds = New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon
        Dim code_sanad As Integer = 0, radif As Integer = 0


        If sabt_new = False Then

            ' Appending needs a selected voucher. With an empty grid, the function returns False.
            If DataGridView2.Rows.Count < 1 Then Exit Function
            ' The highest existing row number r of the selected voucher is read so that new lines
            ' continue after it.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            SetSanadFilter(da.SelectCommand)
            da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString()))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")


            da.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            SetSanadFilter(da.SelectCommand)
            da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString()))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad1")
            ' Lines can only be appended to a voucher whose stored date equals date_roze after
            ' trimming both.
            If Trim(ds.Tables("sanad1").Rows(0).Item(0)) <> Trim(date_roze) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            code_sanad = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString())
            ' Row numbering continues after the last line. For example, a max(r) of 4 gives the
            ' debit row 5 and the credit row 6.
            radif = Val(ds.Tables("sanad2").Rows(0).Item(0).ToString()) + 1
        End If

        If sabt_new = True Then
            da.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            SetSanadFilter(da.SelectCommand)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad")

            ' Dates are compared as strings under Option Compare Text. A date_roze earlier than
            ' the latest voucher date in this scope is rejected only while
            ' Form_sanad_ha1a.TestControlDate returns True.
            If date_roze < ds.Tables("sanad").Rows(0).Item(0).ToString() And Form_sanad_ha1a.TestControlDate() = True Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            SetSanadFilter(da.SelectCommand)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad11")
            ' The new voucher number is one more than the highest code_s in scope. For example, 17
            ' gives 18.
            If ds.Tables("sanad11").Rows.Count > 0 Then
                tum = Val(ds.Tables("sanad11").Rows(0).Item(0).ToString()) + 1
            Else
                tum = 1
            End If
            Dim cmdins As New SqlClient.SqlCommand
            cmdins.Connection = ClsFunction.setcon
            cmdins.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

            cmdins.Parameters.AddWithValue("@salmali", id_salmali)
            cmdins.Parameters.AddWithValue("@code_s", tum)
            cmdins.Parameters.AddWithValue("@date_s", date_roze)
            cmdins.Parameters.AddWithValue("@sharh", "")
            ' The header is stored with taraz True and sabt_g False. The two lines inserted below
            ' carry equal debit and credit amounts.
            cmdins.Parameters.AddWithValue("@taraz", True)
            cmdins.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            cmdins.Parameters.AddWithValue("@sabt_g", False)
            cmdins.Parameters.AddWithValue("@code_a", code_a)
            cmdins.Parameters.AddWithValue("@code_sh", code_sh)
            cmdins.Parameters.AddWithValue("@code_b", code_b)
            cmdins.Parameters.AddWithValue("@code_da", code_da)
            cmdins.Parameters.AddWithValue("@code_dy", code_dy)
            cmdins.ExecuteNonQuery()
            ' Sets Atf on the new header to the same number as its code_s. This query is built by
            ' string concatenation rather than with parameters.
            objDbfunctions.FunQry("update sanad1 set Atf='" & tum & "'  where code_s='" & tum & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)


            ' A new voucher starts its lines at row 1.
            code_sanad = tum
            radif = 1
        Else
            ' On the append path, test_sand must accept the selected voucher number, otherwise the
            ' function returns False before any line is written.
            If test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()), "") = False Then Exit Function
        End If

        Dim ArzName, ArzNameSingle, ArzNamTafsil As String
        ArzName = "ثبت بودجه مصوب"
        ArzNamTafsil = "ثبت بودجه مصوب"
        ArzNameSingle = "ثبت بودجه مصوب"
        ' Multiplier applied to the form total before posting. The scope's TabileArgamBeMelion
        ' setting maps 0 to 1000, 1 to 1000000 and 2 to 1. It stays 1 when no row is found or the
        ' setting is any other value. For example, a total of 250 with setting 0 posts 250000.
        Dim TabileArgamBeMelion As Integer = 1
        dt = New DataTable
        ' This lookup uses code_dy '0' regardless of the current code_dy value.
        dt = objDbfunctions.FunQry(" select TabileArgamBeMelion from sal_mali where code='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='0'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If Val(dt.Rows(0).Item(0).ToString) = 0 Then TabileArgamBeMelion = 1000
            If Val(dt.Rows(0).Item(0).ToString) = 1 Then TabileArgamBeMelion = 1000000
            If Val(dt.Rows(0).Item(0).ToString) = 2 Then TabileArgamBeMelion = 1
        End If
        ' هزیه ها
        Try
            ' Debit line: account 601001 gets the scaled total in mab_bad. radif is incremented
            ' afterwards so the credit line takes the next row.
            Dim cmd_ADD As New SqlClient.SqlCommand
            cmd_ADD.Connection = ClsFunction.setcon
            cmd_ADD.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
            cmd_ADD.Parameters.AddWithValue("@salmali", id_salmali)
            cmd_ADD.Parameters.AddWithValue("@code_s", code_sanad)
            cmd_ADD.Parameters.AddWithValue("@r", radif)
            cmd_ADD.Parameters.AddWithValue("@code_h", "601001")
            cmd_ADD.Parameters.AddWithValue("@code_g", 6)
            cmd_ADD.Parameters.AddWithValue("@code_k", 1)
            cmd_ADD.Parameters.AddWithValue("@code_m", 1)
            cmd_ADD.Parameters.AddWithValue("@code_t", 0)
            cmd_ADD.Parameters.AddWithValue("@code_mh", 0)
            cmd_ADD.Parameters.AddWithValue("@sharh_articl", ArzNamTafsil)
            cmd_ADD.Parameters.AddWithValue("@mab_bad", Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) * TabileArgamBeMelion)
            cmd_ADD.Parameters.AddWithValue("@mab_bas", 0)
            cmd_ADD.Parameters.AddWithValue("@code_h_m", "601001")
            cmd_ADD.Parameters.AddWithValue("@sh_fish", "")
            cmd_ADD.Parameters.AddWithValue("@code_a", code_a)
            cmd_ADD.Parameters.AddWithValue("@code_sh", code_sh)
            cmd_ADD.Parameters.AddWithValue("@code_b", code_b)
            cmd_ADD.Parameters.AddWithValue("@code_da", code_da)
            cmd_ADD.Parameters.AddWithValue("@code_dy", code_dy)
            cmd_ADD.Parameters.AddWithValue("@code_t2", 0)
            cmd_ADD.Parameters.AddWithValue("@code_goroh", 0)
            cmd_ADD.Parameters.AddWithValue("@code_zirgoroh", 0)
            cmd_ADD.Parameters.AddWithValue("@sh_atf", 0)
            cmd_ADD.Parameters.AddWithValue("@noe_atf", "ثبت بودجه مصوب")
            cmd_ADD.ExecuteNonQuery()
            radif = radif + 1
        Catch ex As Exception
            ' If the debit insert fails, nothing is undone here, and the function returns False.
            Exit Function
        End Try
        '' هزینه عمومی

        Try


            ' Credit line: account 602001 gets the same scaled total in mab_bas, which balances
            ' the debit written above.
            Dim cmd_ADD As New SqlClient.SqlCommand
            cmd_ADD.Connection = ClsFunction.setcon
            cmd_ADD.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
            cmd_ADD.Parameters.AddWithValue("@salmali", id_salmali)
            cmd_ADD.Parameters.AddWithValue("@code_s", code_sanad)
            cmd_ADD.Parameters.AddWithValue("@r", radif)
            cmd_ADD.Parameters.AddWithValue("@code_h", "602001")
            cmd_ADD.Parameters.AddWithValue("@code_g", 6)
            cmd_ADD.Parameters.AddWithValue("@code_k", 2)
            cmd_ADD.Parameters.AddWithValue("@code_m", 1)
            cmd_ADD.Parameters.AddWithValue("@code_t", 0)
            cmd_ADD.Parameters.AddWithValue("@code_mh", 0)
            cmd_ADD.Parameters.AddWithValue("@sharh_articl", ArzNamTafsil)
            cmd_ADD.Parameters.AddWithValue("@mab_bad", 0)
            cmd_ADD.Parameters.AddWithValue("@mab_bas", (Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) * TabileArgamBeMelion))
            cmd_ADD.Parameters.AddWithValue("@code_h_m", "602001")
            cmd_ADD.Parameters.AddWithValue("@sh_fish", "")
            cmd_ADD.Parameters.AddWithValue("@code_a", code_a)
            cmd_ADD.Parameters.AddWithValue("@code_sh", code_sh)
            cmd_ADD.Parameters.AddWithValue("@code_b", code_b)
            cmd_ADD.Parameters.AddWithValue("@code_da", code_da)
            cmd_ADD.Parameters.AddWithValue("@code_dy", code_dy)
            cmd_ADD.Parameters.AddWithValue("@code_t2", 0)
            cmd_ADD.Parameters.AddWithValue("@code_goroh", 0)
            cmd_ADD.Parameters.AddWithValue("@code_zirgoroh", 0)
            cmd_ADD.Parameters.AddWithValue("@sh_atf", 0)
            cmd_ADD.Parameters.AddWithValue("@noe_atf", "ثبت بودجه مصوب")
            cmd_ADD.ExecuteNonQuery()
            radif = radif + 1
        Catch ex As Exception
            ' Removes the debit line inserted above. It sits at radif - 1 because radif was
            ' incremented after that insert succeeded. The new sanad1 header, if one was created,
            ' is not removed.
            Dim cmd_DEL As New SqlClient.SqlCommand
            cmd_DEL.Connection = ClsFunction.setcon
            cmd_DEL.CommandText = "delete from sanad2 where code_s=@code_s and r=@r and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            SetSanadFilter(cmd_DEL)
            cmd_DEL.Parameters.AddWithValue("@code_s", code_sanad)
            cmd_DEL.Parameters.AddWithValue("@r", radif - 1)
            cmd_DEL.ExecuteNonQuery()
            Exit Function
        End Try

        ' Only the DataSet reference is dropped. The commands and the connections from
        ' ClsFunction.setcon are left as they are.
        ds = Nothing
        ' Reaching this line means both lines were saved, because a failure in either insert
        ' block exits with False.
        sabt_Form_Budget_Khartablebodjekholase = True
    End Function
End Class
