Option Compare Text
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanad_d

    ''' <summary>
    ''' Posts the receipt on Form_Kh_Daryaft2 into a voucher, as Form_sabt_sanada.sabt_Form_Kh_Daryaft
    ''' does (this dialog is the one Form_Kh_Daryaft2 opens): checks the accounts, then either
    ''' creates a voucher (sabt_new True) or appends to the one selected in DataGridView2, writes
    ''' the debit and credit lines and stores the voucher number on the receipt.
    ''' </summary>
    Private Function sabt_Form_Kh_Daryaft() As Boolean
        Dim ok As Boolean = False

        ' The receiver account and its dependent account must both pass before anything is
        ' written; a failure returns False.
        If Not test_hasab(Form_Kh_Daryaft2.code_g_daryaftkonande, Form_Kh_Daryaft2.code_k_daryaftkonande, Form_Kh_Daryaft2.code_m_daryaftkonande, Form_Kh_Daryaft2.code_t_daryaftkonande, Form_Kh_Daryaft2.code_t2_daryaftkonande, "حساب دریافت کننده") Then
            Exit Function
        End If
        If Not test_hasab_vabaste(Form_Kh_Daryaft2.code_g_daryaftkonande, Form_Kh_Daryaft2.code_k_daryaftkonande, Form_Kh_Daryaft2.code_m_daryaftkonande, Form_Kh_Daryaft2.code_t_daryaftkonande, Form_Kh_Daryaft2.code_t2_daryaftkonande, Form_Kh_Daryaft2.code_gv_daryaftkonande, Form_Kh_Daryaft2.code_zv_daryaftkonande, "حساب وابسته دریافت کننده") Then
            Exit Function
        End If
        ' Every cheque row must pass before anything is written; a failing check returns False
        ' with no rows stored. Value.ToString on an empty cell (Nothing) throws, so every cell
        ' read here must hold a value.
        If Form_Kh_Daryaft2.DataGridView1.Rows.Count > 0 Then
            Dim i1 As Integer = 0
            Dim icount As Integer = Form_Kh_Daryaft2.DataGridView1.Rows.Count - 1
            For i1 = 0 To icount
                If Not test_bank(Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(32).Value.ToString), "") Then
                    Exit Function
                End If
                ' When NoeMali is 4, only the bank in cell 32 is checked and account columns 13 to
                ' 31 are not. In that mode the credit side of each cheque goes to the form's
                ' income account instead of the one in cells 25 to 31.
                If set_narmafzar.NoeMali <> 4 Then
                    If Not test_hasab(Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(13).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(14).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(15).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(16).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(17).Value.ToString), "حساب درآمد") Then
                        Exit Function
                    End If
                    If Not test_hasab(Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(18).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(19).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(20).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(21).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(22).Value.ToString), "حساب انتظامی") Then
                        Exit Function
                    End If
                    If Not test_hasab_vabaste(Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(18).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(19).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(20).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(21).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(22).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(23).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(24).Value.ToString), "حساب وابسته انتظامی") Then
                        Exit Function
                    End If
                    If Not test_hasab(Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(25).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(26).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(27).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(28).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(29).Value.ToString), "حساب وابسته طرف انتظامی") Then
                        Exit Function
                    End If
                    If Not test_hasab_vabaste(Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(25).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(26).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(27).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(28).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(29).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(30).Value.ToString), Val(Form_Kh_Daryaft2.DataGridView1.Rows(i1).Cells(31).Value.ToString), "حساب وابسته طرف انتظامی") Then
                        Exit Function
                    End If
                End If
            Next
        End If


        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon()
        ' These scope parameters are added once and reused by every SELECT on this adapter.
        ' @code_s is added only on the append path.
        da.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali)
        da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim nums1, num_r As Integer
        nums1 = 0
        num_r = 0

        ' Appending needs a voucher selected in DataGridView2. With an empty grid the function
        ' returns False before writing anything.
        If sabt_new = False Then
            If DataGridView2.Rows.Count < 1 Then
                Exit Function
            Else
                ' The voucher number comes from the first cell of the selected DataGridView2 row;
                ' the same value becomes nums1 below.
                da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad2")

                da.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad1")

                ' Lines can only be added to a voucher whose stored date equals the form date,
                ' both compared as trimmed text.
                If Trim(ds.Tables("sanad1").Rows(0)(0)) <> Trim(Form_Kh_Daryaft2.t2.Text) Then
                    Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Function
                End If


                nums1 = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                ' New lines continue after the voucher's last line number. Example: max(r) = 7
                ' gives 8. A voucher with no lines yields NULL, which reads as 0, so numbering
                ' starts at 1.
                num_r = Val(ds.Tables("sanad2").Rows(0)(0).ToString) + 1

            End If
        End If


        If sabt_new = True Then


            da.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad")

            ' Dates are compared as text (Option Compare Text). The order is only chronological
            ' when both dates use the same fixed-width year, month, day layout. With no vouchers
            ' yet, MAX is NULL and its text is empty, so no date counts as smaller. 'And' does not
            ' short-circuit, so TestControlDate is called even when the date test is already
            ' False.
            If Form_Kh_Daryaft2.t2.Text < ds.Tables("sanad").Rows(0)(0).ToString And Form_sanad_ha1a.TestControlDate() = True Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da.SelectCommand.CommandType = CommandType.Text
            ' Each query result goes into its own DataTable name. Filling a name already used
            ' would add rows to that table, and Rows(0) would still read the earlier result.
            da.Fill(ds, "sanad11")
            Dim nums As Integer
            If ds.Tables("sanad11").Rows.Count > 0 Then
                ' MAX over no rows still returns one row, holding NULL. Its text is empty and Val
                ' of that is 0, so the first voucher in this scope gets number 1. Example: a
                ' highest code_s of 41 gives 42.
                nums = Val(ds.Tables("sanad11").Rows(0)(0).ToString) + 1

            Else

                nums = 1
            End If
            Dim ocm As New SqlCommand
            ocm.Connection = ClsFunction.setcon()
            ocm.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            ocm.Parameters.AddWithValue("@salmali", id_salmali)
            ocm.Parameters.AddWithValue("@code_s", nums)
            ocm.Parameters.AddWithValue("@date_s", Form_Kh_Daryaft2.t2.Text)
            ocm.Parameters.AddWithValue("@sharh", "")
            ocm.Parameters.AddWithValue("@taraz", True)
            ocm.Parameters.AddWithValue("@sabt_m", False)
            ocm.Parameters.AddWithValue("@sabt_g", False)
            ocm.Parameters.AddWithValue("@code_a", code_a)
            ocm.Parameters.AddWithValue("@code_sh", code_sh)
            ocm.Parameters.AddWithValue("@code_b", code_b)
            ocm.Parameters.AddWithValue("@code_da", code_da)
            ocm.Parameters.AddWithValue("@code_dy", code_dy)

            ' The header is written before any line. None of these commands carries a
            ' SqlTransaction, so a later exception leaves this header with only the lines written
            ' up to that point.
            ocm.ExecuteNonQuery()

            ' Sets the new voucher's Atf to its own code_s, matched on the same salmali and scope
            ' keys.
            objDbfunctions.FunQry("update sanad1 set Atf='" & nums & "'  where code_s='" & nums & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            nums1 = nums

            ' A new voucher's lines start at r = 1.
            num_r = 1

        Else
            ' An existing voucher must also pass test_sand. This runs after the date check and
            ' before any line is written.
            If test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "") Then

            Else
                Exit Function
            End If

        End If

        Dim sh_atf As String
        sh_atf = ""
        ' Description shared by the receipt-level lines. It is the word, then the receipt number
        ' with no space between, then " - " and the form date. t3, t14 and t15 are each appended
        ' with " - " when not blank.
        sh_atf = "دریافت" + Trim(Form_Kh_Daryaft2.t1.Text) + " - " + Trim(Form_Kh_Daryaft2.t2.Text)
        If Form_Kh_Daryaft2.t3.Text <> "" Then

            sh_atf = sh_atf + " - " + Trim(Form_Kh_Daryaft2.t3.Text)
        End If

        If Form_Kh_Daryaft2.t14.Text <> "" Then

            sh_atf = sh_atf + " - " + Trim(Form_Kh_Daryaft2.t14.Text)
        End If
        If Form_Kh_Daryaft2.t15.Text <> "" Then

            sh_atf = sh_atf + " - " + Trim(Form_Kh_Daryaft2.t15.Text)
        End If
        Dim sd_atf As String
        sd_atf = ""
        'bedehkar
        If Trim(Form_Kh_Daryaft2.t13.Text) <> "" Then
            ' The receipt-level debit and all the income credits below are written only when the
            ' t13 total is not blank.
            Dim ocm As New SqlCommand
            ocm.Connection = ClsFunction.setcon()
            ocm.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

            ocm.Parameters.AddWithValue("@salmali", id_salmali)
            ocm.Parameters.AddWithValue("@code_s", nums1)
            ocm.Parameters.AddWithValue("@r", num_r)


            ocm.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Daryaft2.t5.Text))

            ocm.Parameters.AddWithValue("@code_g", Form_Kh_Daryaft2.code_g_daryaftkonande)
            ocm.Parameters.AddWithValue("@code_k", Form_Kh_Daryaft2.code_k_daryaftkonande)
            ocm.Parameters.AddWithValue("@code_m", Form_Kh_Daryaft2.code_m_daryaftkonande)
            ocm.Parameters.AddWithValue("@code_t", Form_Kh_Daryaft2.code_t_daryaftkonande)


            ocm.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Daryaft2.t7.Text))
            ocm.Parameters.AddWithValue("@sharh_articl", sh_atf)
            ' Val stops at the first character it cannot read, so the thousands separators must be
            ' removed first. Example: "1,250,000" becomes 1250000; without Replace it would give
            ' 1.
            ocm.Parameters.AddWithValue("@mab_bad", Val(Replace(Form_Kh_Daryaft2.t13.Text, ",", "")))
            ocm.Parameters.AddWithValue("@mab_bas", 0)
            ' code_h_m joins t5 and t7 as text. Example: "101" and "3" give "1013".
            ocm.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Daryaft2.t5.Text & Form_Kh_Daryaft2.t7.Text))

            ' A blank t14 is stored as 0 rather than as empty text.
            If Trim(Form_Kh_Daryaft2.t14.Text) <> "" Then
                ocm.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Daryaft2.t14.Text))
            Else

                ocm.Parameters.AddWithValue("@sh_fish", 0)


            End If
            ocm.Parameters.AddWithValue("@code_a", code_a)
            ocm.Parameters.AddWithValue("@code_sh", code_sh)
            ocm.Parameters.AddWithValue("@code_b", code_b)
            ocm.Parameters.AddWithValue("@code_da", code_da)
            ocm.Parameters.AddWithValue("@code_dy", code_dy)

            ocm.Parameters.AddWithValue("@code_t2", Form_Kh_Daryaft2.code_t2_daryaftkonande)
            ocm.Parameters.AddWithValue("@code_goroh", Form_Kh_Daryaft2.code_gv_daryaftkonande)
            ocm.Parameters.AddWithValue("@code_zirgoroh", Form_Kh_Daryaft2.code_zv_daryaftkonande)
            ' Every line carries the receipt number and the type text, which ties it back to this
            ' receipt.
            ocm.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Daryaft2.t1.Text))
            ocm.Parameters.AddWithValue("@noe_atf", "دریافت")



            ocm.ExecuteNonQuery()

            ' r grows by one after every insert, so one voucher's lines are numbered consecutively
            ' in the order written. That order is the receipt debit, the income credits, the
            ' deposit-slip pairs, then the cheque pairs.
            num_r = num_r + 1

            'daramad:
            Dim dtv As New DataTable
            ' This receipt's income items are stored under an id made of a minus sign followed by
            ' the receipt number. Example: receipt 15 is read with id '-15'. The subqueries add
            ' the code_h (column 6) and the name of each item's account for the same salmali and
            ' code_dy.
            dtv = objDbfunctions.FunQry("SELECT       mablag_chek,  code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.code_g_daramad=code_g  and a.code_k_daramad=code_k  and a.code_m_daramad=code_m   and a.code_t_daramad=code_t   and a.code_t2_daramad=code_t2 ) as code_h_daramad_r,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.code_g_daramad=code_g  and a.code_k_daramad=code_k  and a.code_m_daramad=code_m   and a.code_t_daramad=code_t   and a.code_t2_daramad=code_t2 ) as name_h_daramad_r,code_gv_daramad,code_zv_daramad  FROM  daryaft_daramad as a  where id='-" & Val(Form_Kh_Daryaft2.t1.Text) & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            ' With no income items, the whole t13 total is credited to the form's income account
            ' in a single line. Otherwise each item gets its own credit line for its mablag_chek.
            ' In that case the voucher balances against the debit above only when those amounts
            ' add up to t13.
            If dtv.Rows.Count < 1 Then

                Dim ocm0 As New SqlCommand
                ocm0.Connection = ClsFunction.setcon()
                ocm0.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                ocm0.Parameters.AddWithValue("@salmali", id_salmali)
                ocm0.Parameters.AddWithValue("@code_s", nums1)
                ocm0.Parameters.AddWithValue("@r", num_r)


                ocm0.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Daryaft2.t9.Text))

                ocm0.Parameters.AddWithValue("@code_g", Form_Kh_Daryaft2.code_g_daramad)
                ocm0.Parameters.AddWithValue("@code_k", Form_Kh_Daryaft2.code_k_daramad)
                ocm0.Parameters.AddWithValue("@code_m", Form_Kh_Daryaft2.code_m_daramad)
                ocm0.Parameters.AddWithValue("@code_t", Form_Kh_Daryaft2.code_t_daramad)

                ocm0.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Daryaft2.t11.Text))
                ocm0.Parameters.AddWithValue("@sharh_articl", sh_atf)
                ocm0.Parameters.AddWithValue("@mab_bad", 0)
                ocm0.Parameters.AddWithValue("@mab_bas", Val(Replace(Form_Kh_Daryaft2.t13.Text, ",", "")))
                ocm0.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Daryaft2.t9.Text & Form_Kh_Daryaft2.t11.Text))

                If Trim(Form_Kh_Daryaft2.t14.Text) <> "" Then
                    ocm0.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Daryaft2.t14.Text))
                Else

                    ocm0.Parameters.AddWithValue("@sh_fish", 0)


                End If

                ocm0.Parameters.AddWithValue("@code_a", code_a)
                ocm0.Parameters.AddWithValue("@code_sh", code_sh)
                ocm0.Parameters.AddWithValue("@code_b", code_b)
                ocm0.Parameters.AddWithValue("@code_da", code_da)
                ocm0.Parameters.AddWithValue("@code_dy", code_dy)

                ocm0.Parameters.AddWithValue("@code_t2", Form_Kh_Daryaft2.code_t2_daramad)
                ocm0.Parameters.AddWithValue("@code_goroh", Form_Kh_Daryaft2.code_gv_daramad)
                ocm0.Parameters.AddWithValue("@code_zirgoroh", Form_Kh_Daryaft2.code_zv_daramad)

                ocm0.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Daryaft2.t1.Text))
                ocm0.Parameters.AddWithValue("@noe_atf", "دریافت")


                ' Any error from this insert is passed on to the caller, so the function does not
                ' return True without this credit line.
                Try
                    ocm0.ExecuteNonQuery()
                Catch ex As Exception
                    Throw


                End Try
                num_r = num_r + 1
            Else
                If dtv.Rows.Count > 0 Then

                    For k As Integer = 0 To dtv.Rows.Count - 1

                        Dim ocm0 As New SqlCommand
                        ocm0.Connection = ClsFunction.setcon()
                        ocm0.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                        ocm0.Parameters.AddWithValue("@salmali", id_salmali)
                        ocm0.Parameters.AddWithValue("@code_s", nums1)
                        ocm0.Parameters.AddWithValue("@r", num_r)


                        ocm0.Parameters.AddWithValue("@code_h", dtv.Rows(k)(6).ToString.Trim)

                        ocm0.Parameters.AddWithValue("@code_g", dtv.Rows(k)(1).ToString.Trim)
                        ocm0.Parameters.AddWithValue("@code_k", dtv.Rows(k)(2).ToString.Trim)
                        ocm0.Parameters.AddWithValue("@code_m", dtv.Rows(k)(3).ToString.Trim)
                        ocm0.Parameters.AddWithValue("@code_t", dtv.Rows(k)(4).ToString.Trim)

                        ' code_mh is the group and subgroup joined as text, then read as a number.
                        ' Example: gv 2 and zv 5 give "25", which is 25; gv 0 and zv 5 give "05",
                        ' which is 5.
                        ocm0.Parameters.AddWithValue("@code_mh", Val(dtv.Rows(k).Item("code_gv_daramad").ToString.Trim & dtv.Rows(k).Item("code_zv_daramad").ToString.Trim))
                        ocm0.Parameters.AddWithValue("@sharh_articl", sh_atf)
                        ocm0.Parameters.AddWithValue("@mab_bad", 0)
                        ocm0.Parameters.AddWithValue("@mab_bas", Val(dtv.Rows(k)(0).ToString.Trim))
                        ' The joined number is appended to code_h only when a group is set.
                        ' Example: code_h "4010" with gv 2 and zv 5 gives "401025"; gv 0 leaves
                        ' "4010".
                        If Val(dtv.Rows(k).Item("code_gv_daramad").ToString.Trim) > 0 Then
                            ocm0.Parameters.AddWithValue("@code_h_m", dtv.Rows(k)(6).ToString.Trim & (Val(dtv.Rows(k).Item("code_gv_daramad").ToString.Trim & dtv.Rows(k).Item("code_zv_daramad").ToString.Trim)).ToString)
                        Else
                            ocm0.Parameters.AddWithValue("@code_h_m", dtv.Rows(k)(6).ToString.Trim)

                        End If

                        ' Unlike the single-line case, a blank t14 is stored here as empty text,
                        ' not 0.
                        ocm0.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Daryaft2.t14.Text))


                        ocm0.Parameters.AddWithValue("@code_a", code_a)
                        ocm0.Parameters.AddWithValue("@code_sh", code_sh)
                        ocm0.Parameters.AddWithValue("@code_b", code_b)
                        ocm0.Parameters.AddWithValue("@code_da", code_da)
                        ocm0.Parameters.AddWithValue("@code_dy", code_dy)

                        ocm0.Parameters.AddWithValue("@code_t2", dtv.Rows(k)(5).ToString.Trim)
                        ocm0.Parameters.AddWithValue("@code_goroh", Val(dtv.Rows(k).Item("code_gv_daramad").ToString.Trim))
                        ocm0.Parameters.AddWithValue("@code_zirgoroh", Val(dtv.Rows(k).Item("code_zv_daramad").ToString.Trim))

                        ocm0.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Daryaft2.t1.Text))
                        ocm0.Parameters.AddWithValue("@noe_atf", "دریافت")


                        ' As above, a failed insert is passed on to the caller.
                        Try
                            ocm0.ExecuteNonQuery()
                        Catch ex As Exception
                            Throw


                        End Try

                        num_r = num_r + 1

                    Next k

                End If
            End If


        End If


        If Form_Kh_Daryaft2.DataGridView3.Rows.Count > 0 Then

            'sanad haye daramad
            Dim i2 As Integer = 0
            Dim icount As Integer = Form_Kh_Daryaft2.DataGridView3.Rows.Count - 1
            ' Each deposit-slip row produces a balanced pair for its cell 1 amount. The debit goes
            ' to the receiver account and the credit to the form's income account. Cell 2 is the
            ' slip number, or 0 when blank.
            For i2 = 0 To icount
                Dim ocm As New SqlCommand
                ocm.Connection = ClsFunction.setcon()
                ocm.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                ocm.Parameters.AddWithValue("@salmali", id_salmali)
                ocm.Parameters.AddWithValue("@code_s", nums1)
                ocm.Parameters.AddWithValue("@r", num_r)


                ocm.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Daryaft2.t5.Text))

                ocm.Parameters.AddWithValue("@code_g", Form_Kh_Daryaft2.code_g_daryaftkonande)
                ocm.Parameters.AddWithValue("@code_k", Form_Kh_Daryaft2.code_k_daryaftkonande)
                ocm.Parameters.AddWithValue("@code_m", Form_Kh_Daryaft2.code_m_daryaftkonande)
                ocm.Parameters.AddWithValue("@code_t", Form_Kh_Daryaft2.code_t_daryaftkonande)

                ocm.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Daryaft2.t7.Text))
                ocm.Parameters.AddWithValue("@sharh_articl", sh_atf)
                ocm.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Daryaft2.DataGridView3.Rows(i2).Cells(1).Value.ToString))
                ocm.Parameters.AddWithValue("@mab_bas", 0)
                ocm.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Daryaft2.t5.Text & Form_Kh_Daryaft2.t7.Text))
                If Trim(Form_Kh_Daryaft2.DataGridView3.Rows(i2).Cells(2).Value.ToString) <> "" Then
                    ocm.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Daryaft2.DataGridView3.Rows(i2).Cells(2).Value.ToString))
                Else

                    ocm.Parameters.AddWithValue("@sh_fish", 0)


                End If

                ocm.Parameters.AddWithValue("@code_a", code_a)
                ocm.Parameters.AddWithValue("@code_sh", code_sh)
                ocm.Parameters.AddWithValue("@code_b", code_b)
                ocm.Parameters.AddWithValue("@code_da", code_da)
                ocm.Parameters.AddWithValue("@code_dy", code_dy)

                ocm.Parameters.AddWithValue("@code_t2", Form_Kh_Daryaft2.code_t2_daryaftkonande)
                ocm.Parameters.AddWithValue("@code_goroh", Form_Kh_Daryaft2.code_gv_daryaftkonande)
                ocm.Parameters.AddWithValue("@code_zirgoroh", Form_Kh_Daryaft2.code_zv_daryaftkonande)
                ocm.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Daryaft2.t1.Text))
                ocm.Parameters.AddWithValue("@noe_atf", "دریافت")


                ocm.ExecuteNonQuery()
                num_r = num_r + 1

                'bestankar 

                Dim ocm2 As New SqlCommand
                ocm2.Connection = ClsFunction.setcon()
                ocm2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                ocm2.Parameters.AddWithValue("@salmali", id_salmali)
                ocm2.Parameters.AddWithValue("@code_s", nums1)
                ocm2.Parameters.AddWithValue("@r", num_r)


                ocm2.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Daryaft2.t9.Text))

                ocm2.Parameters.AddWithValue("@code_g", Form_Kh_Daryaft2.code_g_daramad)
                ocm2.Parameters.AddWithValue("@code_k", Form_Kh_Daryaft2.code_k_daramad)
                ocm2.Parameters.AddWithValue("@code_m", Form_Kh_Daryaft2.code_m_daramad)
                ocm2.Parameters.AddWithValue("@code_t", Form_Kh_Daryaft2.code_t_daramad)

                ocm2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Daryaft2.t11.Text))
                ocm2.Parameters.AddWithValue("@sharh_articl", sh_atf)
                ocm2.Parameters.AddWithValue("@mab_bad", 0)
                ocm2.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Daryaft2.DataGridView3.Rows(i2).Cells(1).Value.ToString))
                ocm2.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Daryaft2.t9.Text & Form_Kh_Daryaft2.t11.Text))
                If Trim(Form_Kh_Daryaft2.DataGridView3.Rows(i2).Cells(2).Value.ToString) <> "" Then
                    ocm2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Daryaft2.DataGridView3.Rows(i2).Cells(2).Value.ToString))
                Else

                    ocm2.Parameters.AddWithValue("@sh_fish", 0)


                End If

                ocm2.Parameters.AddWithValue("@code_a", code_a)
                ocm2.Parameters.AddWithValue("@code_sh", code_sh)
                ocm2.Parameters.AddWithValue("@code_b", code_b)
                ocm2.Parameters.AddWithValue("@code_da", code_da)
                ocm2.Parameters.AddWithValue("@code_dy", code_dy)

                ocm2.Parameters.AddWithValue("@code_t2", Form_Kh_Daryaft2.code_t2_daramad)
                ocm2.Parameters.AddWithValue("@code_goroh", Form_Kh_Daryaft2.code_gv_daramad)
                ocm2.Parameters.AddWithValue("@code_zirgoroh", Form_Kh_Daryaft2.code_zv_daramad)
                ocm2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Daryaft2.t1.Text))
                ocm2.Parameters.AddWithValue("@noe_atf", "دریافت")

                ' As above, a failed credit insert is passed on to the caller while its debit
                ' stays.
                Try
                    ocm2.ExecuteNonQuery()
                Catch ex As Exception
                    Throw

                End Try

                num_r = num_r + 1

            Next

        End If

        If Form_Kh_Daryaft2.DataGridView1.Rows.Count > 0 Then

            'sanad haye daramad
            Dim i2 As Integer = 0
            Dim icount As Integer = Form_Kh_Daryaft2.DataGridView1.Rows.Count - 1
            ' Each cheque row produces a debit of its cell 2 amount to the account in cells 18 to
            ' 24, with code_h from cell 8, followed by a matching credit.
            For i2 = 0 To icount
                ' This is an assignment, not an append, so each cheque row starts its description
                ' afresh. It is the word followed by a space, the receipt number, " - " and cell
                ' 4, then cells 12 and 3 and t15, each added with " - " when not blank.
                sd_atf = "دریافت " + Trim(Form_Kh_Daryaft2.t1.Text) + " - " + Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(4).Value.ToString)
                If Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(12).Value.ToString) <> "" Then
                    sd_atf = sd_atf + " - " + Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(12).Value.ToString)
                End If
                If Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(3).Value.ToString) <> "" Then
                    sd_atf = sd_atf + " - " + Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(3).Value.ToString)
                End If
                If Trim(Form_Kh_Daryaft2.t15.Text) <> "" Then
                    sd_atf = sd_atf + " - " + Trim(Form_Kh_Daryaft2.t15.Text)
                End If

                Dim ocm As New SqlCommand
                ocm.Connection = ClsFunction.setcon()
                ocm.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                ocm.Parameters.AddWithValue("@salmali", id_salmali)
                ocm.Parameters.AddWithValue("@code_s", nums1)
                ocm.Parameters.AddWithValue("@r", num_r)


                ocm.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(8).Value.ToString))

                ocm.Parameters.AddWithValue("@code_g", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(18).Value.ToString))
                ocm.Parameters.AddWithValue("@code_k", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(19).Value.ToString))
                ocm.Parameters.AddWithValue("@code_m", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(20).Value.ToString))
                ocm.Parameters.AddWithValue("@code_t", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(21).Value.ToString))

                ocm.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(9).Value.ToString))
                ocm.Parameters.AddWithValue("@sharh_articl", sd_atf)

                ocm.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(2).Value.ToString))
                ocm.Parameters.AddWithValue("@mab_bas", 0)
                ' Cell 9 is appended to the code only when its value is above 0. Example: "2020"
                ' and "3" give "20203"; "0" or blank leaves "2020".
                If Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(9).Value.ToString) > 0 Then
                    ocm.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(8).Value.ToString) + Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(9).Value.ToString)))
                Else

                    ocm.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(8).Value.ToString))
                End If

                ocm.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(3).Value.ToString))
                ocm.Parameters.AddWithValue("@code_a", code_a)
                ocm.Parameters.AddWithValue("@code_sh", code_sh)
                ocm.Parameters.AddWithValue("@code_b", code_b)
                ocm.Parameters.AddWithValue("@code_da", code_da)
                ocm.Parameters.AddWithValue("@code_dy", code_dy)

                ocm.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(22).Value.ToString))
                ocm.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(23).Value.ToString))
                ocm.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(24).Value.ToString))
                ocm.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Daryaft2.t1.Text))
                ocm.Parameters.AddWithValue("@noe_atf", "دریافت")


                ocm.ExecuteNonQuery()
                num_r = num_r + 1

                If set_narmafzar.NoeMali <> 4 Then
                    'bestankar 
                    Dim ocm2 As New SqlCommand
                    ocm2.Connection = ClsFunction.setcon()
                    ocm2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                    ocm2.Parameters.AddWithValue("@salmali", id_salmali)
                    ocm2.Parameters.AddWithValue("@code_s", nums1)
                    ocm2.Parameters.AddWithValue("@r", num_r)

                    ocm2.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(10).Value.ToString))

                    ocm2.Parameters.AddWithValue("@code_g", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(25).Value.ToString))
                    ocm2.Parameters.AddWithValue("@code_k", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(26).Value.ToString))
                    ocm2.Parameters.AddWithValue("@code_m", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(27).Value.ToString))
                    ocm2.Parameters.AddWithValue("@code_t", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(28).Value.ToString))

                    ocm2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(11).Value.ToString))
                    ocm2.Parameters.AddWithValue("@sharh_articl", sd_atf)
                    ocm2.Parameters.AddWithValue("@mab_bad", 0)
                    ocm2.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(2).Value.ToString))
                    If Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(11).Value.ToString) > 0 Then
                        ocm2.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(10).Value.ToString) + Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(11).Value.ToString)))
                    Else
                        ocm2.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(10).Value.ToString)))
                    End If

                    ocm2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(3).Value.ToString))
                    ocm2.Parameters.AddWithValue("@code_a", code_a)
                    ocm2.Parameters.AddWithValue("@code_sh", code_sh)
                    ocm2.Parameters.AddWithValue("@code_b", code_b)
                    ocm2.Parameters.AddWithValue("@code_da", code_da)
                    ocm2.Parameters.AddWithValue("@code_dy", code_dy)

                    ocm2.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(29).Value.ToString))
                    ocm2.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(30).Value.ToString))
                    ocm2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(31).Value.ToString))
                    ocm2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Daryaft2.t1.Text))
                    ocm2.Parameters.AddWithValue("@noe_atf", "دریافت")
                    ' This insert is not wrapped in Try. An error leaves the function at once,
                    ' keeping every line already written and leaving the receipt without a voucher
                    ' number.
                    ocm2.ExecuteNonQuery()
                Else
                    'sand dasti
                    Dim ocm2 As New SqlCommand
                    ocm2.Connection = ClsFunction.setcon()
                    ocm2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                    ocm2.Parameters.AddWithValue("@salmali", id_salmali)
                    ocm2.Parameters.AddWithValue("@code_s", nums1)
                    ocm2.Parameters.AddWithValue("@r", num_r)

                    ocm2.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Daryaft2.t9.Text))

                    ocm2.Parameters.AddWithValue("@code_g", Form_Kh_Daryaft2.code_g_daramad)
                    ocm2.Parameters.AddWithValue("@code_k", Form_Kh_Daryaft2.code_k_daramad)
                    ocm2.Parameters.AddWithValue("@code_m", Form_Kh_Daryaft2.code_m_daramad)
                    ocm2.Parameters.AddWithValue("@code_t", Form_Kh_Daryaft2.code_t_daramad)

                    ocm2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Daryaft2.t11.Text))
                    ocm2.Parameters.AddWithValue("@sharh_articl", sd_atf)
                    ocm2.Parameters.AddWithValue("@mab_bad", 0)
                    ocm2.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(2).Value.ToString))

                    If Val(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(11).Value.ToString) > 0 Then
                        ocm2.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(10).Value.ToString) + Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(11).Value.ToString)))
                    Else
                        ocm2.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(10).Value.ToString)))
                    End If

                    ocm2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Daryaft2.DataGridView1.Rows(i2).Cells(3).Value.ToString))
                    ocm2.Parameters.AddWithValue("@code_a", code_a)
                    ocm2.Parameters.AddWithValue("@code_sh", code_sh)
                    ocm2.Parameters.AddWithValue("@code_b", code_b)
                    ocm2.Parameters.AddWithValue("@code_da", code_da)
                    ocm2.Parameters.AddWithValue("@code_dy", code_dy)

                    ocm2.Parameters.AddWithValue("@code_t2", Form_Kh_Daryaft2.code_t2_daramad)
                    ocm2.Parameters.AddWithValue("@code_goroh", Form_Kh_Daryaft2.code_gv_daramad)
                    ocm2.Parameters.AddWithValue("@code_zirgoroh", Form_Kh_Daryaft2.code_zv_daramad)
                    ocm2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Daryaft2.t1.Text))
                    ocm2.Parameters.AddWithValue("@noe_atf", "دریافت")
                    ocm2.ExecuteNonQuery()

                End If


                ' This covers both credit branches, so each cheque row uses two r numbers.
                num_r = num_r + 1

            Next

        End If

        ' This is reached only after all lines are written. The receipt row matched by code_d = t1
        ' and the scope keys receives the voucher number nums1.
        Dim ocm1 As New SqlCommand
        ocm1.Connection = ClsFunction.setcon()

        ocm1.CommandText = " update daryaft1 set sanad=@sanad where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        ocm1.CommandType = CommandType.Text
        ocm1.Parameters.AddWithValue("@sanad", nums1)
        ocm1.Parameters.AddWithValue("@code_d", Trim(Form_Kh_Daryaft2.t1.Text))
        ocm1.Parameters.AddWithValue("@salmali", id_salmali)
        ocm1.Parameters.AddWithValue("@code_a", code_a)
        ocm1.Parameters.AddWithValue("@code_sh", code_sh)
        ocm1.Parameters.AddWithValue("@code_b", code_b)
        ocm1.Parameters.AddWithValue("@code_da", code_da)
        ocm1.Parameters.AddWithValue("@code_dy", code_dy)
        ocm1.ExecuteNonQuery()
        Form_Kh_Daryaft2.t4.Text = nums1
        ds = Nothing

        ' Only the full path reaches this line; every Exit Function above returns False.
        ok = True
Exit_sub:
        Return ok
    End Function
End Class
