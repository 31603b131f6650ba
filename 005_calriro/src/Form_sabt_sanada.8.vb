' Records an approved budget as an accounting document and reports whether it succeeded. First it
' checks that two totals on Form_Budget_Mosavab_Daramad1 match and are not zero. It then either
' adds to the document selected in DataGridView2 or creates a new header row in sanad1. Last, it
' adds two sanad2 rows carrying the same amount, one as mab_bad and one as mab_bas. Every query is
' limited by id_salmali and the five code_* fields, bound by AddSanadFilterParameters. Option
' Compare Text makes the string comparisons below, including the date checks, compare text rather
' than binary values.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private Sub AddSanadFilterParameters(ByVal command As SqlCommand)
        command.Parameters.Clear()
        command.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        command.Parameters.AddWithValue("@code_a", If(code_a, ""))
        command.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        command.Parameters.AddWithValue("@code_b", If(code_b, ""))
        command.Parameters.AddWithValue("@code_da", If(code_da, ""))
        command.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
    End Sub

    ''' <summary>
    ''' Returns True only when both sanad2 rows have been inserted. Every validation failure jumps
    ''' to exit_l with khata still False.
    ''' </summary>
    Private Function sabt_Form_Budget_Mosavab1Kholase() As Boolean

        Dim khata As Boolean = False
        Dim SaniaSanadAtf As Integer
        Dim tbl As DataTable
        Dim cmdInsert2, cmd As SqlCommand
        Dim adp As SqlDataAdapter
        Dim ds As DataSet


        ' Runs before the two total text boxes are read below, so the check uses whatever values
        ' it leaves in them.
        Form_Budget_Mosavab_Daramad1.set_jammablag()

        ' Commas are removed before Val, because Val stops at the first comma: "1,500" would read
        ' as 1. The amount must be the same in both boxes and must not be zero.
        If Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) <> Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX1.Text, ",", "")) Or Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) = 0 Then

            Pmsgbox.ShowMessage(1, "جمع هزینه و درآمد براربر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            ' On each failed check the grid is refreshed through dg_show before the function
            ' exits.
            dg_show()
            GoTo exit_l
        End If


        adp = New SqlDataAdapter
        ds = New DataSet
        adp.SelectCommand = New SqlCommand
        adp.SelectCommand.Connection = ClsFunction.setcon

        SaniaSanadAtf = 0
        Dim num_sell2 As Integer = 0
        Dim num_sell1 As Integer

        ' Existing-document path: the new rows are appended to the document in the grid's current
        ' row, whose number is read from cell 0.
        If sabt_new = False Then

            If DataGridView2.Rows.Count < 1 Then
                GoTo exit_l
            End If

            ' max(r) gives the highest row number already in the document. Its result goes to its
            ' own "sanad2" table in ds, separate from the header query below.
            adp.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            AddSanadFilterParameters(adp.SelectCommand)
            adp.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value().ToString))
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "sanad2")

            adp.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            AddSanadFilterParameters(adp.SelectCommand)
            adp.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value().ToString))
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "sanad1")

            ' The form's date in t5 must equal the stored document date after trimming. Otherwise
            ' nothing is written.
            If Trim(CStr(ds.Tables("sanad1").Rows(0).Item(0))) <> Trim(Form_Budget_Mosavab1.t5.Text) Then

                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                dg_show()
                GoTo exit_l
            End If

            SaniaSanadAtf = CInt(Val(DataGridView2.CurrentRow.Cells(0).Value().ToString))
            ' Row numbering continues after the existing rows. With rows 1 to 4 already present,
            ' max(r) is 4 and num_sell2 becomes 5. If the document has no rows, max returns NULL,
            ' Val of "" is 0, and numbering starts at 1.
            num_sell2 = CInt(Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)

        End If

        ' New-document path: a sanad1 header is created before any rows are added.
        If sabt_new = True Then

            adp.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            AddSanadFilterParameters(adp.SelectCommand)

            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "sanad")
            ' The dates are compared as strings, so the check matches calendar order only when
            ' every date shares one fixed-width format. The rule is applied only when
            ' TestControlDate returns True. Because And does not short-circuit, TestControlDate is
            ' called either way.
            If Form_Budget_Mosavab1.t5.Text < ds.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate() Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                dg_show()
                GoTo exit_l
            End If
            adp.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            AddSanadFilterParameters(adp.SelectCommand)
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "sanad11")
            ' An aggregate query always returns one row, so the Else branch is not reached. When
            ' no documents exist, max is NULL, Val gives 0, and num_sell1 becomes 1.
            If ds.Tables("sanad11").Rows.Count > 0 Then
                num_sell1 = CInt(Val(ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1)
            Else
                num_sell1 = 1
            End If

            cmd = New SqlCommand
            cmd.Connection = ClsFunction.setcon
            ' The header is stored as balanced (taraz True), with an empty description. sabt_m
            ' takes SabtSanadN.
            cmd.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd.Parameters.AddWithValue("@salmali", id_salmali)
            cmd.Parameters.AddWithValue("@code_s", num_sell1)
            cmd.Parameters.AddWithValue("@date_s", Form_Budget_Mosavab1.t5.Text)
            cmd.Parameters.AddWithValue("@sharh", "")
            cmd.Parameters.AddWithValue("@taraz", True)
            cmd.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            cmd.Parameters.AddWithValue("@sabt_g", False)
            cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
            cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
            cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
            cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            cmd.ExecuteNonQuery()

            ' Sets Atf on the new header to its own document number, using the same filter codes
            ' as the insert.
            objDbfunctions.FunQry("update sanad1 set Atf='" & num_sell1 & "'  where code_s='" & num_sell1 & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            SaniaSanadAtf = num_sell1
            ' A new document's rows always begin at r = 1.
            num_sell2 = 1
        Else
            ' For an existing document, test_sand must return True for the selected document
            ' number, or the function exits before any row is inserted.
            If test_sand(CInt(Val(DataGridView2.CurrentRow.Cells(0).Value().ToString)), "") = False Then
                GoTo exit_l
            End If

        End If

        Dim mod_Sharh_Articel As String = ""
        Dim sharh_articl As String

        mod_Sharh_Articel = "ثبت بودجه مصوب"
        sharh_articl = "ثبت بودجه مصوب"
        ' The multiplier defaults to 1 when sal_mali has no matching row or holds a value other
        ' than 0, 1 or 2.
        Dim tabdil As Integer = 1

        tbl = New DataTable
        ' This lookup matches code_dy to '0', not to the current code_dy, unlike every other
        ' filter in this method.
        tbl = objDbfunctions.FunQry(" select TabileArgamBeMelion from sal_mali where code='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='0'", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            ' Worked example: with setting 0, a form total of 250 is stored as 250 × 1000 =
            ' 250000. Setting 1 multiplies by 1000000, and setting 2 stores the amount unchanged.
            If Val(tbl.Rows(0).Item(0).ToString) = 0 Then
                tabdil = 1000
            End If
            If Val(tbl.Rows(0).Item(0).ToString) = 1 Then
                tabdil = 1000000
            End If

            If Val(tbl.Rows(0).Item(0).ToString) = 2 Then
                tabdil = 1
            End If

        End If

        cmdInsert2 = New SqlCommand
        cmdInsert2.Connection = ClsFunction.setcon
        ' First row: account 601001 (code_g 6, code_k 1). The scaled total goes in mab_bad and 0
        ' goes in mab_bas.
        cmdInsert2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
        cmdInsert2.Parameters.AddWithValue("@salmali", id_salmali)
        cmdInsert2.Parameters.AddWithValue("@code_s", SaniaSanadAtf)
        cmdInsert2.Parameters.AddWithValue("@r", num_sell2)
        cmdInsert2.Parameters.AddWithValue("@code_h", "601001")
        cmdInsert2.Parameters.AddWithValue("@code_g", 6)
        cmdInsert2.Parameters.AddWithValue("@code_k", 1)
        cmdInsert2.Parameters.AddWithValue("@code_m", 1)
        cmdInsert2.Parameters.AddWithValue("@code_t", 0)
        cmdInsert2.Parameters.AddWithValue("@code_mh", 0)
        cmdInsert2.Parameters.AddWithValue("@sharh_articl", sharh_articl)
        cmdInsert2.Parameters.AddWithValue("@mab_bad", Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) * tabdil)
        cmdInsert2.Parameters.AddWithValue("@mab_bas", 0)
        cmdInsert2.Parameters.AddWithValue("@code_h_m", "601001")
        cmdInsert2.Parameters.AddWithValue("@sh_fish", "")
        cmdInsert2.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmdInsert2.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmdInsert2.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmdInsert2.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmdInsert2.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        cmdInsert2.Parameters.AddWithValue("@code_t2", 0)
        cmdInsert2.Parameters.AddWithValue("@code_goroh", 0)
        cmdInsert2.Parameters.AddWithValue("@code_zirgoroh", 0)
        cmdInsert2.Parameters.AddWithValue("@sh_atf", 0)
        cmdInsert2.Parameters.AddWithValue("@noe_atf", "ثبت بودجه مصوب")
        cmdInsert2.ExecuteNonQuery()

        ' Second row, numbered right after the first. For a new document the two rows are r = 1
        ' and r = 2. For an existing document whose highest r is 4, they are 5 and 6.
        num_sell2 = num_sell2 + 1
        cmdInsert2 = New SqlCommand
        cmdInsert2.Connection = ClsFunction.setcon
        ' Mirrors the first row on account 601002's counterpart 602001 (code_k 2). The same scaled
        ' amount moves to mab_bas, so the two rows balance.
        cmdInsert2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
        cmdInsert2.Parameters.AddWithValue("@salmali", id_salmali)
        cmdInsert2.Parameters.AddWithValue("@code_s", SaniaSanadAtf)
        cmdInsert2.Parameters.AddWithValue("@r", num_sell2)
        cmdInsert2.Parameters.AddWithValue("@code_h", "602001")
        cmdInsert2.Parameters.AddWithValue("@code_g", 6)
        cmdInsert2.Parameters.AddWithValue("@code_k", 2)
        cmdInsert2.Parameters.AddWithValue("@code_m", 1)
        cmdInsert2.Parameters.AddWithValue("@code_t", 0)
        cmdInsert2.Parameters.AddWithValue("@code_mh", 0)
        cmdInsert2.Parameters.AddWithValue("@sharh_articl", sharh_articl)
        cmdInsert2.Parameters.AddWithValue("@mab_bad", 0)
        cmdInsert2.Parameters.AddWithValue("@mab_bas", Val(Replace(Form_Budget_Mosavab_Daramad1.TextBoxX3.Text, ",", "")) * tabdil)
        cmdInsert2.Parameters.AddWithValue("@code_h_m", "602001")
        cmdInsert2.Parameters.AddWithValue("@sh_fish", "")
        cmdInsert2.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmdInsert2.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmdInsert2.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmdInsert2.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmdInsert2.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        cmdInsert2.Parameters.AddWithValue("@code_t2", 0)
        cmdInsert2.Parameters.AddWithValue("@code_goroh", 0)
        cmdInsert2.Parameters.AddWithValue("@code_zirgoroh", 0)
        cmdInsert2.Parameters.AddWithValue("@sh_atf", 0)
        cmdInsert2.Parameters.AddWithValue("@noe_atf", "ثبت بودجه مصوب")
        cmdInsert2.ExecuteNonQuery()

        num_sell2 = num_sell2 + 1

        ds = Nothing

        ' Reached only after both inserts succeed, so the caller gets True only when the whole
        ' document was written.
        khata = True
exit_l:
        sabt_Form_Budget_Mosavab1Kholase = khata
    End Function
End Class
