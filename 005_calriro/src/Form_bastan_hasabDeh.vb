' Builds, posts, reverses and prints a closing voucher that zeroes the balances of accounts with
' code_g 6 or 7 for the current salmali and the code_a, code_sh, code_b, code_da, code_dy scope.
' When the form is shown, db_show loads an already posted voucher or prepares a blank form. hasab
' fills DataGridView1 with one line per nonzero balance, plus a balancing line on a pish_farz
' default account. sabt checks ledger and budget state and writes sanad1, sanad2 and
' sanad2markazhazine rows, b_sabt deletes them again, and print opens the report. TextBoxX2 holds
' the posted voucher number: hasab and sabt refuse while it is set, and b_sabt and print require
' it.
Option Compare Text
''' <summary>
''' Option Compare Text above makes the VB = and &lt;&gt; string comparisons in this class
''' case-insensitive. That covers the blank-text checks and the comparison of the two total boxes in
''' sabt. Comparisons inside the SQL strings are not affected.
''' </summary>
Public Class Form_bastan_hasabDeh
    ''' <summary>
    ''' Each of the three names gets its own new DataTable, and these fields are shared between
    ''' methods. db_show, hasab, sabt and b_sabt all overwrite dt1. dt2 holds the latest-date result
    ''' in db_show and the pish_farz default rows in hasab, and hasab later reads its first row.
    ''' sabt declares local dt2 and dt3 that hide these fields, so the dt3 read in hasab's NoeMali =
    ''' 4 path is this field.
    ''' </summary>
    Dim dt1, dt2, dt3 As New DataTable
    ''' <summary>
    ''' Opens the posted voucher in Form_sanad_ha1a by passing the trimmed number through that
    ''' form's TextBoxX1 and showing it modally. While TextBoxX2 is blank, which is the state before
    ''' posting or after b_sabt, the click does nothing.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If Trim(TextBoxX2.Text) <> "" Then
            Form_sanad_ha1a.TextBoxX1.Text = Trim(TextBoxX2.Text)
            Form_sanad_ha1a.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Posts the grid built by hasab as a new voucher. Blocking checks each show an error and
    ''' leave. The budget checks under SystemB only inform and never stop the flow. The method then
    ''' validates the date, checks that the form is not yet posted and that no unregistered vouchers
    ''' remain, and asks for confirmation. Only after that does it insert the header, the lines and
    ''' the cost-center copies.
    ''' </summary>
    Private Sub sabt()
        ' An empty grid means hasab has not run, or found no nonzero balance to close.
        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Any sanad1 row with noe = 2 in this salmali and scope stops the posting, with a message
        ' that the permanent accounts are already closed. b_sabt applies the matching rule on
        ' sanad before allowing a reversal.
        dt1 = objDbfunctions.FunQry("select  code_s from  sanad1 where  (noe=2) AND salmali='" + id_salmali.ToString + "'and code_a='" + code_a + _
                                                               "'  and code_sh='" + code_sh + "' and code_b='" + code_b + _
                                                               "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابهای دائمی بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Both boxes hold the totals that hasab wrote, reformatted with thousands separators by
        ' their TextChanged handlers, so they are compared as text. For example, "1,200" against
        ' "1,200" passes. A blank debit total is also rejected, because two blank boxes would
        ' otherwise compare as equal.
        If TextBoxX4.Text.Trim <> TextBoxX3.Text.Trim Or TextBoxX3.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "سند فوق تراز نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The budget block runs only for SystemB. Its messages use the information icon and never
        ' exit, so the voucher is still posted when a ratio check fails.
        If SystemB = True Then
            Dim dt_budje As New DataTable
            Dim mab_p_daramad, mab_p_hazine, mab_p_mteman As Double
            Dim kol_daramad As Double
            dt_budje = objDbfunctions.FunQry(" select sabt_motamem from budje_date where sabt_motamem='1' and  salmali=" & Trim(id_salmali) & " and   code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                            "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'  ", ClsFunction.DataType.DataTable)
            ' Proceeds only while budje_date has no row with sabt_motamem = '1' for this salmali
            ' and scope. The update at the end of this block sets that flag, so the checks and
            ' flag writes happen once per scope.
            If dt_budje.Rows.Count < 1 Then
                Dim dt_budjehazine As New DataTable
                dt_budje = objDbfunctions.FunQry(" select sabt_motamem from budje_date where sabt_motamem='1' and  salmali=" & Trim(id_salmali) & " and   code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                   "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'  ", ClsFunction.DataType.DataTable)
                If dt_budje.Rows.Count < 1 Then
                    'بررسی برابر بودن هزینه با درآمد
                    dt_budjehazine = objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                                "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If dt_budjehazine.Rows.Count > 0 Then
                        mab_p_daramad = Val(dt_budjehazine.Rows(0)(0).ToString)
                    Else
                        mab_p_daramad = 0
                    End If
                    dt_budjehazine = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                                                   "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If dt_budjehazine.Rows.Count > 0 Then
                        mab_p_hazine = Val(dt_budjehazine.Rows(0)(0).ToString)
                    Else
                        mab_p_hazine = 0
                    End If
                    dt_budjehazine = objDbfunctions.FunQry("select sum(mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                                            "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If dt_budjehazine.Rows.Count > 0 Then
                        mab_p_mteman = Val(dt_budjehazine.Rows(0)(0).ToString)
                    Else
                        mab_p_mteman = 0
                    End If
                    ' Compares total income with current plus development expense. For example,
                    ' 1,000 against 600 + 300 leaves 100, so the message appears. The difference
                    ' must be exactly zero to stay silent.
                    If mab_p_daramad - (mab_p_hazine + mab_p_mteman) <> 0 Then
                        Pmsgbox.ShowMessage(1, "هزینه با درآمد برابر نمی باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    'بررسی نسبت هزینه های جاری
                    dt_budjehazine = objDbfunctions.FunQry("select round(sum((mab_boje_motamem*sahm_jarie_motamem)/100),0) from budje_pishnahadi_daramad where code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                                                  "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If dt_budjehazine.Rows.Count > 0 Then
                        kol_daramad = Val(dt_budjehazine.Rows(0)(0).ToString)
                    Else
                        kol_daramad = 0
                    End If
                    ' NoeMali 5 skips the share limit. NoeMali 3 allows 40 percent of total income
                    ' and every other value allows 60 percent. For example, with income 1,000
                    ' under NoeMali 3 the limit is 400, so a current share of 450 shows the
                    ' message.
                    If NoeMali <> 5 Then
                        If NoeMali = 3 Then
                            If Math.Round(mab_p_daramad * 40 / 100) < kol_daramad Then
                                Pmsgbox.ShowMessage(1, "درآمد جاری بیشتر از چهل درصد می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else
                            If Math.Round(mab_p_daramad * 60 / 100) < kol_daramad Then
                                Pmsgbox.ShowMessage(1, "درآمد جاری بیشتر از شصت درصد می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If
                    End If
                    ' Reloads the current-expense total, then replaces mab_p_daramad with the
                    ' current-income share. From here on mab_p_daramad no longer holds the full
                    ' income.
                    dt_budjehazine = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                                                   "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If dt_budjehazine.Rows.Count > 0 Then
                        mab_p_hazine = Val(dt_budjehazine.Rows(0)(0).ToString)
                    Else
                        mab_p_hazine = 0
                    End If
                    dt_budjehazine = objDbfunctions.FunQry("select round(sum(mab_boje_motamem * sahm_jarie_motamem)/100,0) from budje_pishnahadi_daramad where code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                                                  "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If dt_budjehazine.Rows.Count > 0 Then
                        mab_p_daramad = Val(dt_budjehazine.Rows(0)(0).ToString)
                    Else
                        mab_p_daramad = 0
                    End If
                    ' Both branches run the same comparison, so whatever NoeMali is, current
                    ' expense above the current-income share only produces a message.
                    If NoeMali = 3 Then
                        If mab_p_hazine > mab_p_daramad Then
                            Pmsgbox.ShowMessage(1, "هزینه جاری بزرگتر از درآمد جاری می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else
                        If mab_p_hazine > mab_p_daramad Then
                            Pmsgbox.ShowMessage(1, "هزینه جاری بزرگتر از درآمد جاری می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    ' Marks every budget stage flag for this scope as 1 and stores the voucher
                    ' date as date_motamem. This runs before the date check, the duplicate check
                    ' and the confirmation prompt below, so these flags are written even when the
                    ' user then answers No.
                    Dim cmd_u As New SqlClient.SqlCommand
                    cmd_u.Connection = ClsFunction.setcon()
                    cmd_u.CommandText = " update budje_date set sabt_pishnahadi=@sabt_pishnahadi,sabt_daramad_pishnahadi=@sabt_daramad_pishnahadi,sabt_hazinejari_pishnahadi=@sabt_hazinejari_pishnahadi , sabt_mosavab=@sabt_mosavab,sabt_daramad_mosavab=@sabt_daramad_mosavab,sabt_hazinejari_mosavab=@sabt_hazinejari_mosavab  , sabt_motamem_p=@sabt_motamem_p,sabt_daramad_motamem_p=@sabt_daramad_motamem_p,sabt_hazinejari_motamem_p=@sabt_hazinejari_motamem_p  , date_motamem=@date_motamem,sabt_motamem=@sabt_motamem,sabt_daramad_motamem=@sabt_daramad_motamem,sabt_hazinejari_motamem=@sabt_hazinejari_motamem  where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali "
                    cmd_u.CommandType = CommandType.Text
                    cmd_u.Parameters.AddWithValue("@sabt_pishnahadi", 1)
                    cmd_u.Parameters.AddWithValue("@sabt_daramad_pishnahadi", 1)
                    cmd_u.Parameters.AddWithValue("@sabt_hazinejari_pishnahadi", 1)
                    cmd_u.Parameters.AddWithValue("@sabt_mosavab", 1)
                    cmd_u.Parameters.AddWithValue("@sabt_daramad_mosavab", 1)
                    cmd_u.Parameters.AddWithValue("@sabt_hazinejari_mosavab", 1)
                    cmd_u.Parameters.AddWithValue("@sabt_motamem_P", 1)
                    cmd_u.Parameters.AddWithValue("@sabt_daramad_motamem_P", 1)
                    cmd_u.Parameters.AddWithValue("@sabt_hazinejari_motamem_P", 1)
                    cmd_u.Parameters.AddWithValue("@date_motamem", Trim(TextBoxX1.Text))
                    cmd_u.Parameters.AddWithValue("@sabt_motamem", 1)
                    cmd_u.Parameters.AddWithValue("@sabt_daramad_motamem", 1)
                    cmd_u.Parameters.AddWithValue("@sabt_hazinejari_motamem", 1)
                    cmd_u.Parameters.AddWithValue("@code_a", code_a)
                    cmd_u.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_u.Parameters.AddWithValue("@code_b", code_b)
                    cmd_u.Parameters.AddWithValue("@code_da", code_da)
                    cmd_u.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_u.Parameters.AddWithValue("@salmali", Val(id_salmali))
                    cmd_u.ExecuteNonQuery()
                    ' Sets the four stage flags on the development-expense rows of the same
                    ' salmali and scope to '1', matching the budje_date update above.
                    objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani set pi_sabt='1',ms_sabt='1',p_mt_sabt='1' ,mt_sabt='1' where    code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
                End If
            End If
        End If
        ' NoeMali 1, 2 and 5 outside SystemB read the sabt_b and sabt_m flags of boje for this
        ' salmali. The If blocks are empty, so neither result changes what the method does next.
        If (NoeMali = 1 Or NoeMali = 5 Or NoeMali = 2) And SystemB = False Then
            dt1 = objDbfunctions.FunQry("select  sabt_b from  boje where   salmali='" + id_salmali.ToString + "' and (sabt_b=1)", ClsFunction.DataType.DataTable)
            Try
                If dt1.Rows.Count < 1 Then
                End If
            Catch ex As Exception
            End Try
            dt1 = objDbfunctions.FunQry("select  sabt_m from  boje where   salmali='" + id_salmali.ToString + "' and (sabt_m=1 )", ClsFunction.DataType.DataTable)
            Try
                If dt1.Rows.Count < 1 Then
                End If
            Catch ex As Exception
            End Try
        End If

        Dim dt As New DataTable
        ' When samat has KontrolSabtDaramadha = '1', any daramad1 row of this salmali with sanad =
        ' '0' blocks the posting. That daramad1 query filters by salmali only, not by the code_a
        ' to code_dy scope.
        dt = objDbfunctions.FunQry("select KontrolSabtDaramadha from samat where KontrolSabtDaramadha='1' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            dt = objDbfunctions.FunQry("select sanad from daramad1 where sanad='0' and salmali='" + id_salmali.ToString + "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برای برخی از درآمد ها سند ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        ' Date validation is delegated to Form_sanad_ha1a.chek_date. When it returns False, sabt
        ' ends without a message of its own.
        If Form_sanad_ha1a.chek_date(TextBoxX1.Text) = True Then
            ' Val treats a blank TextBoxX2 as 0, so only an unposted form continues. A voucher
            ' number sends control to the "already registered" message at the end.
            If Val(TextBoxX2.Text) = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    Dim dt4 As DataTable
                    ' Every existing sanad1 voucher in this scope must have sabt_m set. One with
                    ' sabt_m 0 or NULL stops the closing voucher.
                    dt4 = objDbfunctions.FunQry("select  code_s from  sanad1 where  (sabt_m=0 or sabt_m is null) AND salmali='" + id_salmali.ToString + "'and code_a='" + code_a + _
                                               "'  and code_sh='" + code_sh + "' and code_b='" + code_b + _
                                               "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                    If dt4.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "برخی از اسناد ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        Dim dt2 As DataTable
                        Dim code_s As Integer

                        ' The new voucher number is the scope's highest code_s plus one. For
                        ' example, a maximum of 41 gives 42. With no vouchers, MAX returns a
                        ' single NULL row and Val gives 0, so numbering starts at 1.
                        dt2 = objDbfunctions.FunQry("select  max(code_s) from  sanad1 where salmali='" + id_salmali.ToString + "'and code_a='" + code_a + _
                                                       "'  and code_sh='" + code_sh + "' and code_b='" + code_b + _
                                                       "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                        If dt2.Rows.Count > 0 Then
                            code_s = Val(dt2.Rows(0)(0).ToString) + 1
                        Else
                            code_s = 1
                        End If


                        ' The header is written with noe = 1, which is the value db_show and print
                        ' filter on. It is stored as balanced (taraz True, ekhtalaf 0), with
                        ' sabt_m True and sabt_g False, and its sums are the two total boxes.
                        Dim cmd_d2 As New SqlClient.SqlCommand
                        cmd_d2.Connection = ClsFunction.setcon()
                        cmd_d2.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,noe,sum_bad,sum_bas,ekhtalaf,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@noe,@sum_bad,@sum_bas,@ekhtalaf,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmd_d2.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                        cmd_d2.Parameters.AddWithValue("@code_s", code_s)
                        ' TextBoxX2 receives the new number before the insert executes. From then
                        ' on the form counts as posted for hasab, b_sabt and print.
                        TextBoxX2.Text = code_s
                        cmd_d2.Parameters.AddWithValue("@date_s", Trim(TextBoxX1.Text))
                        cmd_d2.Parameters.AddWithValue("@sharh", "بابت بستن حسابهای موقت")
                        cmd_d2.Parameters.AddWithValue("@taraz", True)
                        cmd_d2.Parameters.AddWithValue("@sabt_m", True)
                        cmd_d2.Parameters.AddWithValue("@sabt_g", False)
                        cmd_d2.Parameters.AddWithValue("@noe", 1)
                        ' Thousands separators added by the TextChanged handlers are stripped
                        ' before conversion, so "1,234,500" becomes 1234500.
                        cmd_d2.Parameters.AddWithValue("@sum_bad", CDec(Replace(TextBoxX3.Text, ",", "")))
                        cmd_d2.Parameters.AddWithValue("@sum_bas", CDec(Replace(TextBoxX4.Text, ",", "")))
                        cmd_d2.Parameters.AddWithValue("@ekhtalaf", 0)
                        cmd_d2.Parameters.AddWithValue("@code_a", code_a)
                        cmd_d2.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd_d2.Parameters.AddWithValue("@code_b", code_b)
                        cmd_d2.Parameters.AddWithValue("@code_da", code_da)
                        cmd_d2.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd_d2.ExecuteNonQuery()
                        Dim dt_copyHesab As New DataTable
                        ' A samat row with CopyNameHesab = '1' for this scope makes each line keep
                        ' its account name as the article description. Without that row, every
                        ' line gets the fixed closing text.
                        dt_copyHesab = objDbfunctions.FunQry(" select CopyNameHesab from samat where CopyNameHesab='1' and  code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                                    "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)

                        ' Grid columns follow the order used in hasab's Rows.Add: 0 code_h_m, 1
                        ' name, 2 debit, 3 credit, 4 code_g, 5 code_k, 6 code_m, 7 code_t, 8
                        ' code_mh, 9 code_h, 10 code_t2, 11 code_goroh, 12 code_zirgoroh. Line
                        ' number r is i + 1, so lines are numbered from 1.
                        For i As Integer = 0 To DataGridView1.Rows.Count - 1
                            ' A fresh, empty table for each grid row. A row that skips the
                            ' cost-center branch therefore takes its group and code_mh values from
                            ' the grid, not from a previous row's query.
                            Dim dt3 As New DataTable
                            ' Cost-center handling applies to code_g 8, or to code_g 7 when
                            ' NoeMali is 3. Only those lines get their cost-center amounts carried
                            ' into the new voucher.
                            If (NoeMali <> 3 And Val(Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)) = 8) Or (NoeMali = 3 And Val(Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)) = 7) Then
                                ' Totals the existing sanad2markazhazine amounts of this scope for
                                ' sanad2 lines with the same code_g, code_k, code_m, code_t and
                                ' code_t2 as the grid row. Zero amounts are skipped, and the
                                ' result is grouped by code_goroh, code_zirgoroh, code_m1, code_m2
                                ' and code_m3. Column 0 is the sum and columns 1 to 5 are those
                                ' codes in that order.
                                dt3 = objDbfunctions.FunQry("SELECT        SUM(sanad2markazhazine.mab), sanad2markazhazine.code_goroh,sanad2markazhazine.code_zirgoroh,  sanad2markazhazine.code_m1, sanad2markazhazine.code_m2,  sanad2markazhazine.code_m3 " & _
                                                          " FROM            sanad2 INNER JOIN  " & _
                                                                          " sanad2markazhazine ON sanad2.salmali = sanad2markazhazine.salmali AND sanad2.code_s = sanad2markazhazine.code_s AND sanad2.r = sanad2markazhazine.r AND     " & _
                                                                         " sanad2.code_a = sanad2markazhazine.code_a AND sanad2.code_sh = sanad2markazhazine.code_sh AND sanad2.code_b = sanad2markazhazine.code_b AND    " & _
                                                                         " sanad2.code_da = sanad2markazhazine.code_da AND sanad2.code_dy = sanad2markazhazine.code_dy where sanad2markazhazine.mab<>0   and sanad2markazhazine.salmali=" & Trim(id_salmali) & "    and sanad2markazhazine.code_da='" + code_da + "' and sanad2markazhazine.code_dy='" + code_dy + "'  " + _
                                                                          "and sanad2markazhazine.code_b='" + code_b + "'  and sanad2markazhazine.code_sh='" + code_sh + "'  and sanad2markazhazine.code_a='" + code_a + "'    and sanad2.code_g='" & Val(Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)) & "'    and sanad2.code_k='" & Val(Trim(DataGridView1.Rows(i).Cells(5).Value.ToString)) & "'   and sanad2.code_m='" & Val(Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)) & "'   and sanad2.code_t='" & Val(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)) & "'    and sanad2.code_t2='" & Val(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)) & "'    GROUP BY sanad2markazhazine.code_goroh, sanad2markazhazine.code_zirgoroh,  sanad2markazhazine.code_m1, sanad2markazhazine.code_m2,  sanad2markazhazine.code_m3    ", ClsFunction.DataType.DataTable)
                                If dt3.Rows.Count > 0 Then
                                    For j As Integer = 0 To dt3.Rows.Count - 1
                                        ' Copies each group to the new voucher and line r with the
                                        ' amount negated. For example, a group total of 2,500 is
                                        ' inserted as -2,500, which offsets it. The INSERT has no
                                        ' column list, so the SELECT order must match the table's
                                        ' column order.
                                        objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & code_s & " as  code_s, '" & i + 1 & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, '" & Val(dt3.Rows(j)(1).ToString) & "' as code_goroh, '" & Val(dt3.Rows(j)(2).ToString) & "' as code_zirgoroh, '" & ((-1 * Val(dt3.Rows(j)(0).ToString)).ToString) & "' as  mab, '" & Val(dt3.Rows(j)(3).ToString) & "' as  code_m1,'" & Val(dt3.Rows(j)(4).ToString) & "' as  code_m2, '" & Val(dt3.Rows(j)(5).ToString) & "' as  code_m3 ", ClsFunction.DataType.DataTable)
                                    Next
                                End If
                            End If
                            Dim cmd_s2 As New SqlClient.SqlCommand
                            cmd_s2.Connection = ClsFunction.setcon()
                            cmd_s2.CommandText = "insert into sanad2(noe_atf,salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3)values(@noe_atf,@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@code_m1,@code_m2,@code_m3)"
                            cmd_s2.Parameters.AddWithValue("@noe_atf", "بستن موقت")
                            cmd_s2.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                            cmd_s2.Parameters.AddWithValue("@code_s", code_s)
                            cmd_s2.Parameters.AddWithValue("@r", i + 1)
                            cmd_s2.Parameters.AddWithValue("@code_h", Trim(DataGridView1.Rows(i).Cells(9).Value.ToString))
                            cmd_s2.Parameters.AddWithValue("@code_g", Val(Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)))
                            cmd_s2.Parameters.AddWithValue("@code_k", Val(Trim(DataGridView1.Rows(i).Cells(5).Value.ToString)))
                            cmd_s2.Parameters.AddWithValue("@code_m", Val(Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)))
                            cmd_s2.Parameters.AddWithValue("@code_t", Val(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)))
                            ' When cost-center groups exist, code_mh comes from zirgroh_vabaste's
                            ' code_boje for the first group's codes. If no such row exists, it is
                            ' the two group codes joined as text, so 3 and 12 give "312".
                            ' Otherwise it is the grid's column 8, which hasab leaves blank and
                            ' Val turns into 0.
                            If dt3.Rows.Count > 0 Then
                                Dim dt_gomrok As New DataTable
                                dt_gomrok = objDbfunctions.FunQry("select code_boje from zirgroh_vabaste  where code_groh='" & Val(Trim(dt3.Rows(0)(1).ToString)).ToString & "' and   code_m='" & Val(Trim(dt3.Rows(0)(2).ToString)).ToString & "'  and   code_m1='" & Val(Trim(dt3.Rows(0)(3).ToString)).ToString & "'  and   code_m2='" & Val(Trim(dt3.Rows(0)(4).ToString)).ToString & "' and   code_m3='" & Val(Trim(dt3.Rows(0)(5).ToString)).ToString & "'   and  salmali='" & id_salmali.ToString & "'and code_a='" + code_a + _
                                                   "'  and code_sh='" + code_sh + "' and code_b='" + code_b + _
                                                   "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' ", ClsFunction.DataType.DataTable)
                                If dt_gomrok.Rows.Count() > 0 Then
                                    cmd_s2.Parameters.AddWithValue("@code_mh", Val(dt_gomrok.Rows(0)(0).ToString))
                                Else
                                    cmd_s2.Parameters.AddWithValue("@code_mh", Val(Trim(dt3.Rows(0)(1).ToString)).ToString & Val(Trim(dt3.Rows(0)(2).ToString)).ToString)
                                End If
                            Else
                                cmd_s2.Parameters.AddWithValue("@code_mh", Val(Trim(DataGridView1.Rows(i).Cells(8).Value.ToString)))
                            End If

                            ' dt_copyHesab was read once before the loop and decides the
                            ' description for every line.
                            If dt_copyHesab.Rows.Count < 1 Then
                                cmd_s2.Parameters.AddWithValue("@sharh_articl", "بابت بستن حسابهای موقت")
                            Else
                                cmd_s2.Parameters.AddWithValue("@sharh_articl", Trim(DataGridView1.Rows(i).Cells(1).Value.ToString))
                            End If
                            ' hasab puts 0 on the side a line does not use, so each line has
                            ' exactly one nonzero amount.
                            cmd_s2.Parameters.AddWithValue("@mab_bad", CDec(DataGridView1.Rows(i).Cells(2).Value.ToString))
                            cmd_s2.Parameters.AddWithValue("@mab_bas", CDec(DataGridView1.Rows(i).Cells(3).Value.ToString))
                            cmd_s2.Parameters.AddWithValue("@code_h_m", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                            cmd_s2.Parameters.AddWithValue("@shomare", 0)
                            cmd_s2.Parameters.AddWithValue("@code_a", code_a)
                            cmd_s2.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd_s2.Parameters.AddWithValue("@code_b", code_b)
                            cmd_s2.Parameters.AddWithValue("@code_da", code_da)
                            cmd_s2.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd_s2.Parameters.AddWithValue("@code_t2", Val(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)))

                            ' Only the first cost-center group's codes go onto the sanad2 line,
                            ' even when several groups were copied above. Lines without groups
                            ' take code_goroh and code_zirgoroh from the grid, and the three
                            ' code_m fields are 0.
                            If dt3.Rows.Count > 0 Then
                                cmd_s2.Parameters.AddWithValue("@code_goroh", Val(Trim(dt3.Rows(0)(1).ToString)).ToString)
                                cmd_s2.Parameters.AddWithValue("@code_zirgoroh", Val(Trim(dt3.Rows(0)(2).ToString)).ToString)
                                cmd_s2.Parameters.AddWithValue("@code_m1", Val(Trim(dt3.Rows(0)(3).ToString)).ToString)
                                cmd_s2.Parameters.AddWithValue("@code_m2", Val(Trim(dt3.Rows(0)(4).ToString)).ToString)
                                cmd_s2.Parameters.AddWithValue("@code_m3", Val(Trim(dt3.Rows(0)(5).ToString)).ToString)
                            Else
                                cmd_s2.Parameters.AddWithValue("@code_goroh", Val(Trim(DataGridView1.Rows(i).Cells(11).Value.ToString)))
                                cmd_s2.Parameters.AddWithValue("@code_zirgoroh", Val(Trim(DataGridView1.Rows(i).Cells(12).Value.ToString)))
                                cmd_s2.Parameters.AddWithValue("@code_m1", 0)
                                cmd_s2.Parameters.AddWithValue("@code_m2", 0)
                                cmd_s2.Parameters.AddWithValue("@code_m3", 0)
                            End If

                            ' A failed line insert shows the database message and leaves. The
                            ' header, the earlier lines and the cost-center rows already inserted
                            ' stay in place, and TextBoxX2 still holds the new number.
                            Try
                                cmd_s2.ExecuteNonQuery()
                            Catch ex As Exception
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End Try
                        Next
                        ' Sets sabt_g = 1 on every sanad1 row of this salmali and scope, not only
                        ' on the voucher just inserted. b_sabt clears the same flag across the
                        ' same range.
                        objDbfunctions.FunQry("update     sanad1 set sabt_g=1  where  salmali='" + id_salmali.ToString + "' and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                    End If
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Save button and F4 both run the same posting routine.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    ''' <summary>
    ''' Entering any of the three read-only-style boxes moves focus to the grid, so the voucher
    ''' number and the totals are changed only by the code.
    ''' </summary>
    Private Sub TextBoxX3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.Enter, TextBoxX4.Enter, TextBoxX3.Enter
        Me.ActiveControl = DataGridView1
    End Sub
    ''' <summary>
    ''' Shows the posted closing voucher of this scope if sanad_kol has noe = 1 rows. Otherwise it
    ''' prepares an empty form. The posted view binds the grid to those rows, so hasab is needed
    ''' again after a reversal to rebuild the unbound lines.
    ''' </summary>
    Private Sub db_show()
        Try

            ' Clearing Rows throws while the grid is data-bound, for example after a previous
            ' db_show. The exception is swallowed here, and the DataSource reset further down
            ' clears a bound grid.
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        dt1 = objDbfunctions.FunQry("select * from sanad_kol where salmali=" & Trim(id_salmali) & " and noe=1 and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + _
                                                    "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count < 1 Then
            ' The default date is the latest date_s among this scope's vouchers. When there is
            ' none, or it is blank, date_roze is used.
            dt2 = objDbfunctions.FunQry("select  max(date_s) from  sanad1 where    salmali='" & id_salmali & "' and code_a='" + code_a + _
                                               "'  and code_sh='" + code_sh + "' and code_b='" + code_b + _
                                               "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                If Trim(dt2.Rows(0)(0).ToString) <> "" Then
                    TextBoxX1.Text = Trim(dt2.Rows(0)(0).ToString)
                Else
                    TextBoxX1.Text = date_roze
                End If
            Else
                TextBoxX1.Text = date_roze
            End If
            TextBoxX1.Focus()
            TextBoxX1.SelectAll()
            TextBoxX2.Clear()
            TextBoxX3.Clear()
            TextBoxX4.Clear()
            DataGridView1.DataSource = Nothing
        Else
            ' Reads sanad_kol by column position. Index 2 is the date, 1 the voucher number, and 7
            ' and 8 the debit and credit totals. A change in sanad_kol's column order shifts these
            ' values.
            TextBoxX1.Text = Trim(dt1.Rows(0)(2).ToString)
            TextBoxX2.Text = Trim(dt1.Rows(0)(1).ToString)
            TextBoxX3.Text = Trim(dt1.Rows(0)(7).ToString)
            TextBoxX4.Text = Trim(dt1.Rows(0)(8).ToString)
            DataGridView1.DataSource = Nothing
            ' With AutoGenerateColumns off, the designer columns stay, and only the first four are
            ' mapped to sanad_kol fields.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = dt1
            DataGridView1.Columns(0).DataPropertyName = "code_h_m"
            DataGridView1.Columns(1).DataPropertyName = "name_m"
            DataGridView1.Columns(2).DataPropertyName = "mab_bad"
            DataGridView1.Columns(3).DataPropertyName = "mab_bas"
        End If
    End Sub
    ''' <summary>
    ''' Builds the closing lines only for an unposted form. It first checks the default accounts in
    ''' pish_farz and stores them in dt2. It then lists every nonzero code_g 6 or 7 balance on its
    ''' opposite side and adds a balancing line, or for NoeMali 4 a pair of lines, so the debit and
    ''' credit totals agree.
    ''' </summary>
    Private Sub hasab()
        If Trim(TextBoxX2.Text) = "" Then
            ' For NoeMali 3 the default account is the pish_farz row with code_g 5, code_k 10,
            ' code_m 10 and a nonempty code_h. The first such row in r order becomes the balancing
            ' account.
            If NoeMali = 3 Then
                dt2 = objDbfunctions.FunQry(" select * from pish_farz where salmali=" & Trim(id_salmali.ToString) & " and  code_g=5 and  (code_k=10) and  (  code_m=10) and  ( code_h <> ''  ) and code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                             "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' order by r ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "لطفا مقادیر پیش فرض را انتخاب  نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                ' For the other NoeMali values, any pish_farz row with an empty code_h means a
                ' default is still unchosen, and the calculation stops.
                dt2 = objDbfunctions.FunQry(" select * from pish_farz where salmali=" & Trim(id_salmali.ToString) & "  and  ( code_h = ''  ) and code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                           "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' order by r ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا مقادیر پیش فرض را انتخاب  نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' With every default account chosen, the result is posted against the first of them
                ' (r order), as the village's query above gives it.
                Dim cmd As New SqlClient.SqlCommand("select * from pish_farz where salmali=@salmali and code_h<>'' and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by r", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                ' A new table replaces dt2 before filling. SqlDataAdapter.Fill opens a closed
                ' connection itself and closes it again afterwards.
                dt2 = New DataTable
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(dt2)
                End Using
                If dt2.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "لطفا مقادیر پیش فرض را انتخاب  نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            ' Before each calculation, sanad2 lines in this scope without a code_mh get code_goroh
            ' and code_zirgoroh reset to '0'. This write happens even if no balances are found
            ' afterwards.
            objDbfunctions.FunQry(" update sanad2 set  code_goroh='0',code_zirgoroh='0'  where (code_mh='' or code_mh='0' or code_mh is null) and   salmali='" & id_salmali & "' and code_a='" + code_a + _
                                              "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
            ' Result columns by index: 0 code_g, 1 code_k, 2 code_m, 3 code_t, 4 blank code_mh, 5
            ' code_h_m, 6 name_m, 7 name_ma, 8 net balance (debit minus credit), 9 code_h, 10
            ' code_t2, 11 and 12 zero group codes. The HAVING clause drops accounts that already
            ' net to zero.
            dt1 = objDbfunctions.FunQry(" select  code_g,code_k,code_m,code_t,'' as code_mh, code_h as code_h_m,name_m,name_ma,sum(mab_bad)-sum(mab_bas),code_h ,code_t2, 0 as code_goroh,0 as  code_zirgoroh" & _
                                           " from sanad where salmali=" & Trim(id_salmali.ToString) & " and  (code_g=6 or code_g=7 )" & _
                                           "and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' " & _
                                           "group by code_g,code_k,code_m,code_t,code_t2,code_h,name_m,name_ma   having (sum(mab_bad)-sum(mab_bas)) <> 0 order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then
                Try
                    DataGridView1.DataSource = Nothing
                Catch ex As Exception
                End Try
                Try
                    DataGridView1.Rows.Clear()
                Catch ex As Exception
                End Try
                ' Decimals start at 0, so the totals are correct without explicit initialisation.
                Dim mab_bad, mab_bas, nata As Decimal
                For i As Integer = 0 To dt1.Rows.Count - 1
                    ' The displayed name is name_ma when present, otherwise name_m. The four
                    ' branches differ only in which name column they use and which side receives
                    ' the amount.
                    If Trim(dt1.Rows(i)(7).ToString) = "" Then
                        ' A debit balance is closed on the credit side and a credit balance on the
                        ' debit side. For example, a net of 500 becomes credit 500, and -300
                        ' becomes debit 300.
                        If CDec(dt1.Rows(i)(8).ToString) > 0 Then

                            DataGridView1.Rows.Add(Trim(dt1.Rows(i)(5).ToString), Trim(dt1.Rows(i)(6).ToString), 0, Math.Abs(CDec(dt1.Rows(i)(8).ToString)), Trim(dt1.Rows(i)(0).ToString), Trim(dt1.Rows(i)(1).ToString), Trim(dt1.Rows(i)(2).ToString), Trim(dt1.Rows(i)(3).ToString), Trim(dt1.Rows(i)(4).ToString), Trim(dt1.Rows(i)(9).ToString), Trim(dt1.Rows(i)(10).ToString), Trim(dt1.Rows(i)(11).ToString), Trim(dt1.Rows(i)(12).ToString))
                        End If
                        If CDec(dt1.Rows(i)(8).ToString) < 0 Then
                            DataGridView1.Rows.Add(Trim(dt1.Rows(i)(5).ToString), Trim(dt1.Rows(i)(6).ToString), Math.Abs(CDec(dt1.Rows(i)(8).ToString)), 0, Trim(dt1.Rows(i)(0).ToString), Trim(dt1.Rows(i)(1).ToString), Trim(dt1.Rows(i)(2).ToString), Trim(dt1.Rows(i)(3).ToString), Trim(dt1.Rows(i)(4).ToString), Trim(dt1.Rows(i)(9).ToString), Trim(dt1.Rows(i)(10).ToString), Trim(dt1.Rows(i)(11).ToString), Trim(dt1.Rows(i)(12).ToString))
                        End If
                    Else
                        If CDec(dt1.Rows(i)(8).ToString) > 0 Then

                            DataGridView1.Rows.Add(Trim(dt1.Rows(i)(5).ToString), Trim(dt1.Rows(i)(7).ToString), 0, Math.Abs(CDec(dt1.Rows(i)(8).ToString)), Trim(dt1.Rows(i)(0).ToString), Trim(dt1.Rows(i)(1).ToString), Trim(dt1.Rows(i)(2).ToString), Trim(dt1.Rows(i)(3).ToString), Trim(dt1.Rows(i)(4).ToString), Trim(dt1.Rows(i)(9).ToString), Trim(dt1.Rows(i)(10).ToString), Trim(dt1.Rows(i)(11).ToString), Trim(dt1.Rows(i)(12).ToString))
                        End If
                        If CDec(dt1.Rows(i)(8).ToString) < 0 Then
                            DataGridView1.Rows.Add(Trim(dt1.Rows(i)(5).ToString), Trim(dt1.Rows(i)(7).ToString), Math.Abs(CDec(dt1.Rows(i)(8).ToString)), 0, Trim(dt1.Rows(i)(0).ToString), Trim(dt1.Rows(i)(1).ToString), Trim(dt1.Rows(i)(2).ToString), Trim(dt1.Rows(i)(3).ToString), Trim(dt1.Rows(i)(4).ToString), Trim(dt1.Rows(i)(9).ToString), Trim(dt1.Rows(i)(10).ToString), Trim(dt1.Rows(i)(11).ToString), Trim(dt1.Rows(i)(12).ToString))
                        End If
                    End If
                Next
                ' Sums both sides of every listed line. Only the value of nata after the last row
                ' matters, and it equals total debit minus total credit.
                If DataGridView1.Rows.Count > 0 Then
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        mab_bad = mab_bad + CDec(DataGridView1.Rows(i).Cells(2).Value.ToString)
                        mab_bas = mab_bas + CDec(DataGridView1.Rows(i).Cells(3).Value.ToString)
                        nata = mab_bad - mab_bas


                    Next
                    ' The difference goes to a balancing line on the side that evens the totals.
                    ' For example, debit 1,200 and credit 800 give nata 400, so a credit line of
                    ' 400 is added and both totals become 1,200. NoeMali 4 takes that account from
                    ' dt3's first row and the others from dt2's first row.
                    If NoeMali = 4 Then
                        If nata > 0 Then
                            DataGridView1.Rows.Add(Trim(dt3.Rows(0)(3).ToString), Trim(dt3.Rows(0)(2).ToString), 0, Math.Abs(nata), Trim(dt3.Rows(0)(4).ToString), Trim(dt3.Rows(0)(5).ToString), Trim(dt3.Rows(0)(6).ToString), Trim(dt3.Rows(0)(7).ToString), 0, Trim(dt3.Rows(0)(3).ToString), Trim(dt3.Rows(0)("code_t2").ToString), 0, 0)
                            mab_bas = mab_bas + Math.Abs(nata)
                        End If
                        If nata < 0 Then
                            DataGridView1.Rows.Add(Trim(dt3.Rows(0)(3).ToString), Trim(dt3.Rows(0)(2).ToString), Math.Abs(nata), 0, Trim(dt3.Rows(0)(4).ToString), Trim(dt3.Rows(0)(5).ToString), Trim(dt3.Rows(0)(6).ToString), Trim(dt3.Rows(0)(7).ToString), 0, Trim(dt3.Rows(0)(3).ToString), Trim(dt3.Rows(0)("code_t2").ToString), 0, 0)
                            mab_bad = mab_bad + Math.Abs(nata)
                        End If
                    Else
                        If nata > 0 Then
                            ' pish_farz columns by position: 3 supplies the code shown in columns
                            ' 0 and 9, 2 the name, 4 to 7 code_g, code_k, code_m and code_t, and
                            ' code_t2 is read by name. The balancing line carries a zero code_mh
                            ' and zero group codes.
                            DataGridView1.Rows.Add(Trim(dt2.Rows(0)(3).ToString), Trim(dt2.Rows(0)(2).ToString), 0, Math.Abs(nata), Trim(dt2.Rows(0)(4).ToString), Trim(dt2.Rows(0)(5).ToString), Trim(dt2.Rows(0)(6).ToString), Trim(dt2.Rows(0)(7).ToString), 0, Trim(dt2.Rows(0)(3).ToString), Trim(dt2.Rows(0)("code_t2").ToString), 0, 0)
                            mab_bas = mab_bas + Math.Abs(nata)
                        End If
                        If nata < 0 Then
                            DataGridView1.Rows.Add(Trim(dt2.Rows(0)(3).ToString), Trim(dt2.Rows(0)(2).ToString), Math.Abs(nata), 0, Trim(dt2.Rows(0)(4).ToString), Trim(dt2.Rows(0)(5).ToString), Trim(dt2.Rows(0)(6).ToString), Trim(dt2.Rows(0)(7).ToString), 0, Trim(dt2.Rows(0)(3).ToString), Trim(dt2.Rows(0)("code_t2").ToString), 0, 0)
                            mab_bad = mab_bad + Math.Abs(nata)
                        End If
                    End If
                    ' For NoeMali 4, nata becomes the negated difference plus the net balance of
                    ' dt3's code_g and code_k group. For example, a difference of 400 and a group
                    ' balance of 100 give -300.
                    If NoeMali = 4 Then
                        dt1 = objDbfunctions.FunQry(" select  sum(mab_bad)-sum(mab_bas) from sanad where salmali=" & Trim(id_salmali.ToString) & " and    (code_g=" & Trim(dt3.Rows(0)(4).ToString) & " and code_k=" & Trim(dt3.Rows(0)(5).ToString) & "   )and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + _
                                                   "' and code_da='" + code_da + "' and code_dy='" + code_dy + "' group by code_g,code_k   having (sum(mab_bad)-sum(mab_bas)) <> 0 ", ClsFunction.DataType.DataTable)
                        If dt1.Rows.Count > 0 Then
                            nata = -nata + Val(dt1.Rows(0)(0).ToString)
                        End If
                    End If
                    ' The NoeMali 4 pair moves that amount between the dt2 and dt3 accounts with
                    ' equal debit and credit. For example, -300 becomes debit 300 on dt2's account
                    ' and credit 300 on dt3's. The pair is not added to the totals, which
                    ' therefore still match each other.
                    If nata < 0 Then
                        If NoeMali = 4 Then
                            DataGridView1.Rows.Add(Trim(dt2.Rows(0)(3).ToString), Trim(dt2.Rows(0)(2).ToString), Math.Abs(nata), 0, Trim(dt2.Rows(0)(4).ToString), Trim(dt2.Rows(0)(5).ToString), Trim(dt2.Rows(0)(6).ToString), Trim(dt2.Rows(0)(7).ToString), 0, Trim(dt2.Rows(0)(3).ToString), Trim(dt2.Rows(0)("code_t2").ToString), 0, 0)
                            DataGridView1.Rows.Add(Trim(dt3.Rows(0)(3).ToString), Trim(dt3.Rows(0)(2).ToString), 0, Math.Abs(nata), Trim(dt3.Rows(0)(4).ToString), Trim(dt3.Rows(0)(5).ToString), Trim(dt3.Rows(0)(6).ToString), Trim(dt3.Rows(0)(7).ToString), 0, Trim(dt3.Rows(0)(3).ToString), Trim(dt3.Rows(0)("code_t2").ToString), 0, 0)
                        End If
                    End If
                    If nata > 0 Then
                        If NoeMali = 4 Then
                            DataGridView1.Rows.Add(Trim(dt3.Rows(0)(3).ToString), Trim(dt3.Rows(0)(2).ToString), Math.Abs(nata), 0, Trim(dt3.Rows(0)(4).ToString), Trim(dt3.Rows(0)(5).ToString), Trim(dt3.Rows(0)(6).ToString), Trim(dt3.Rows(0)(7).ToString), 0, Trim(dt3.Rows(0)(3).ToString), Trim(dt3.Rows(0)("code_t2").ToString), 0, 0)
                            DataGridView1.Rows.Add(Trim(dt2.Rows(0)(3).ToString), Trim(dt2.Rows(0)(2).ToString), 0, Math.Abs(nata), Trim(dt2.Rows(0)(4).ToString), Trim(dt2.Rows(0)(5).ToString), Trim(dt2.Rows(0)(6).ToString), Trim(dt2.Rows(0)(7).ToString), 0, Trim(dt2.Rows(0)(3).ToString), Trim(dt2.Rows(0)("code_t2").ToString), 0, 0)
                        End If
                    End If
                    ' Assigning the Decimal totals raises the TextChanged handlers, which add the
                    ' thousands separators that sabt compares and strips.
                    TextBoxX3.Text = mab_bad
                    TextBoxX4.Text = mab_bas
                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Clears any leftover unbound lines, then loads the posted voucher or a blank form, and
    ''' applies alternating row shading.
    ''' </summary>
    Private Sub Form_Sanad_Ekhtetamy_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        db_show()
        Dim altColor As New DataGridViewCellStyle()
        altColor.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altColor
    End Sub
    ''' <summary>
    ''' The calculate button runs hasab.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        hasab()
    End Sub

    ''' <summary>
    ''' Enter, key code 13, on a valid date moves focus to the calculate button. An invalid date
    ''' keeps focus in the date box.
    ''' </summary>
    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = 13 Then
            If Form_sanad_ha1a.chek_date(TextBoxX1.Text) = True Then
                Me.ActiveControl = BindingNavigator1
                ToolStripButton3.Select()
            Else
                TextBoxX1.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reformats the debit total with thousands separators, so "1234567" becomes "1,234,567", and
    ''' puts the caret at the end. Setting Text here raises the event again. The already formatted
    ''' string formats to itself, so the re-entry ends, and the blank check stops the empty case.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        If Trim(Replace(TextBoxX3.Text, ",", "")) = "" Then Exit Sub
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub
    ''' <summary>
    ''' Same formatting for the credit total as for the debit total.
    ''' </summary>
    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Trim(Replace(TextBoxX4.Text, ",", "")) = "" Then Exit Sub
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub
    ''' <summary>
    ''' Reverses a posted closing voucher. If sanad has a noe = 2 row in this scope, the reversal is
    ''' refused. Otherwise, after confirmation, it deletes the header, lines and cost-center rows
    ''' carrying TextBoxX2's number, clears sabt_g on the scope's sanad1 rows, and reloads the form.
    ''' </summary>
    Private Sub b_sabt()

        dt1 = objDbfunctions.FunQry("select * from sanad where salmali=" & Trim(id_salmali) & " and noe=2 and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + _
                                                   "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "سند اختتامیه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Val(TextBoxX2.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق برگشت ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' The three deletes use the same code_s, salmali and scope filter, so the header,
                ' its lines and the negated cost-center copies made by sabt are all removed.
                objDbfunctions.FunQry(" delete from sanad1 where code_s=" & Val(TextBoxX2.Text) & " and salmali=" & id_salmali & " and code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                                                  "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from sanad2 where code_s=" & Val(TextBoxX2.Text) & " and salmali=" & id_salmali & " and code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                                   "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from sanad2markazhazine where code_s=" & Val(TextBoxX2.Text) & " and salmali=" & id_salmali.ToString & " and code_a='" + code_a + "'  and code_sh='" + code_sh + _
                                                   "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                ' TextBoxX2 is cleared before db_show, which then finds no noe = 1 voucher and
                ' shows the blank form, ready for hasab and sabt again.
                TextBoxX2.Text = ""
                objDbfunctions.FunQry("update     sanad1 set sabt_g=0  where  salmali='" + id_salmali.ToString + "' and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
                db_show()
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' Prints only a posted voucher, using the bastane_hesabe_movagat Crystal Reports report.
    ''' rep_set.seting prepares the report first. The selection formula limits it to noe = 1 sanad
    ''' rows of this salmali and scope.
    ''' </summary>
    Private Sub print()
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            Dim frmm As New bastane_hesabe_movagat
            rep_set.seting(frmm)
            frmm.SetParameterValue("tarikh", Trim(TextBoxX1.Text))
            ' The header parameter stacks name_a, name_sh, name_b and name_da on separate lines.
            frmm.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            frmm.SetParameterValue("name_sh", name_shercat)
            frmm.RecordSelectionFormula = "{sanad.salmali}=" & id_salmali & " and {sanad.noe}=1 and {sanad.code_a}='" + code_a + "'  and {sanad.code_sh}='" + code_sh + "' and {sanad.code_b}='" + code_b + "' and {sanad.code_da}='" + code_da + "' and {sanad.code_dy}='" + code_dy + "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = frmm
            Form_gozaresh.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' The Print button and F6 both run print.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts from the grid, the date box, the navigator and ButtonX3: F4 posts, F6
    ''' prints and F8 reverses.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonX3.KeyUp, DataGridView1.KeyUp, BindingNavigator1.KeyUp, TextBoxX1.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the date box in ####/##/## shape by removing slashes and reformatting the number. For
    ''' example, typing 12345678 shows 1234/56/78. Val stops at the first non-digit, so any later
    ''' characters are dropped.
    ''' </summary>
    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(Val(Replace(TextBoxX1.Text, "/", "")), "####/##/##")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    ''' <summary>
    ''' The help page path is buffer followed by Form_Main_mali_a1.Helpe_Name and a fixed relative
    ''' file. Any failure to start it is ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            System.Diagnostics.Process.Start(buffer + "" + Form_Main_mali_a1.Helpe_Name + "help_Dehyari_files\Page431.htm")
        Catch ex As Exception
        End Try
    End Sub
End Class
