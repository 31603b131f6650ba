' Posts a record made of header boxes and the grid. sabt_a checks the record and asks about
' incomplete rows. It then removes them through del_k, opens the accounting voucher window and
' marks the header as posted with the voucher number it returns. sabt_havale builds an issue
' document from the checked grid rows: a havale_a1 header and havale_a2 lines sharing one code_h.
' All SQL runs on Form_voroda.con with the fiscal filter shartsalmalideh placed directly before
' code_a, so that filter must be empty or end with its own AND.
Imports Janus.Windows.GridEX
Imports calriro

Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its trimmed text is passed to the issue form's TextBox10 at the end of sabt_havale.
    ''' </summary>
    Friend WithEvents TextBox8 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Creates one issue document for the current record, but only when at least one of its rows
    ''' has havale_moshatgim='1'; otherwise it returns before writing anything.
    ''' </summary>
    Private Sub sabt_havale()
        Dim dtc As New DataTable
        Dim code_h As Integer
        Dim radif As Integer


        Try
            ' Clearing the current cell ends any edit in progress, so the checkbox values read
            ' below are the latest; an error here is ignored.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try

        dtc = objDbfunctions.FunQry(" select * from SoratjalaseTahvil2 where code_g='" & Val(TextBox1.Text) & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "   and noe='b' and havale_moshatgim='1' ", ClsFunction.DataType.DataTable)
        If dtc.Rows.Count < 1 Then Exit Sub
        ' A positive number typed in TextBox6 is reused. Otherwise the next number after the
        ' highest code_h in havale_a1 is taken. With no rows, MAX is NULL, Val of its empty text
        ' is 0 and code_h is 1; a highest value of 41 gives 42.
        code_h = 1

        If Val(TextBox6.Text) > 0 Then
            code_h = Val(TextBox6.Text)

        Else
            dtc = objDbfunctions.FunQry(" select max(code_h) from havale_a1 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "  and noe='b' ", ClsFunction.DataType.DataTable)
            If dtc.Rows.Count > 0 Then code_h = Val(dtc.Rows(0).Item(0).ToString) + 1
        End If

        radif = 1

        ' This looks up the number in TextBox6, not the local code_h. When no rows match, MAX is NULL and radif
        ' becomes 1.
        dtc = objDbfunctions.FunQry(" select max(r) from havale_a2 where  code_h=" & Val(TextBox6.Text) & "  and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "  and noe='b' ", ClsFunction.DataType.DataTable)
        If dtc.Rows.Count > 0 Then radif = Val(dtc.Rows(0).Item(0).ToString) + 1
        ' Only the first row of sabt_asnad decides copy_mab. When it is true, the grid's own unit
        ' values from column 10 are stored; otherwise each one is recomputed from the item card.
        Dim copy_mab As Boolean = False
        Dim dts As New DataTable
        dts = objDbfunctions.FunQry("select CopyMabHavale from sabt_asnad  ", ClsFunction.DataType.DataTable)
        If dts.Rows.Count > 0 Then
            If dts.Rows(0).Item(0) = True Then copy_mab = True
        End If

        ' The header carries the record number in sh_gabz, an empty sharh and falag 0, with noe
        ' 'b' as in every query here.
        Dim sqlcmmd As New System.Data.SqlClient.SqlCommand
        sqlcmmd.Connection = Form_voroda.con
        sqlcmmd.CommandText = "insert into havale_a1(salmali,code_h,date,sharh,code_a,falag,sh_gabz,noe)values(@salmali,@code_h,@date,@sharh,@code_a,@falag,@sh_gabz,@noe)"
        sqlcmmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        sqlcmmd.Parameters.AddWithValue("@code_h", code_h)
        sqlcmmd.Parameters.AddWithValue("@date", TextBox2.Text)
        sqlcmmd.Parameters.AddWithValue("@sharh", "")
        sqlcmmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        sqlcmmd.Parameters.AddWithValue("@falag", 0)
        sqlcmmd.Parameters.AddWithValue("@sh_gabz", Val(TextBox1.Text))
        sqlcmmd.Parameters.AddWithValue("@noe", "b")
        Try

            sqlcmmd.ExecuteNonQuery()


        Catch ex As Exception
            ' A number reused from TextBox6 may already have its header, and its rows are added to it.
            If Val(TextBox6.Text) = 0 Then
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", , MessageBoxIcon.Error)
                Exit Sub
            End If
        End Try

        If DataGridView1.Rows.Count > 0 Then

            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Column 7 is the selection box; only checked rows become lines. Columns 12 and 13
                ' give the item codes, 3 code_h_k, 9 the count and 6 the asset number.
                If DataGridView1.Rows(i).Cells(7).Value = True Then
                    sqlcmmd = New System.Data.SqlClient.SqlCommand
                    sqlcmmd.Connection = Form_voroda.con
                    sqlcmmd.CommandText = "insert into havale_a2(salmali,code_h,code_a,r,code_k_k,code_m_k,code_h_k,tadad,mab_v,noe,sh_gabz,sh_amval)values(@salmali,@code_h,@code_a,@r,@code_k_k,@code_m_k,@code_h_k,@tadad,@mab_v,@noe,@sh_gabz,@sh_amval)"
                    sqlcmmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    sqlcmmd.Parameters.AddWithValue("@code_h", code_h)
                    sqlcmmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                    ' Row numbers depend on the grid index, not on how many rows were checked. For
                    ' example, radif=1 and i=0 give r=1, and unchecked rows leave gaps.
                    sqlcmmd.Parameters.AddWithValue("@r", i + radif)
                    sqlcmmd.Parameters.AddWithValue("@code_k_k", Val(DataGridView1.Rows(i).Cells(12).Value.ToString))
                    sqlcmmd.Parameters.AddWithValue("@code_m_k", Val(DataGridView1.Rows(i).Cells(13).Value.ToString))
                    sqlcmmd.Parameters.AddWithValue("@code_h_k", Val(DataGridView1.Rows(i).Cells(3).Value.ToString))
                    sqlcmmd.Parameters.AddWithValue("@tadad", Val(DataGridView1.Rows(i).Cells(9).Value.ToString))
                    Dim mabv As Double = Val(DataGridView1.Rows(i).Cells(10).Value.ToString)

                    If copy_mab = False Then
                        ' The item card form is reset with new1 and given the warehouse, item
                        ' codes and document date with an empty TextBox4. kardaks then leaves the
                        ' unit value in m_v_m, which replaces the grid value.
                        Form_kardaks_kalaa1.new1()
                        Form_kardaks_kalaa1.TextBox6.Text = Val(TextBox7.Text)
                        Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.Rows(i).Cells(12).Value.ToString)
                        Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.Rows(i).Cells(13).Value.ToString)
                        Form_kardaks_kalaa1.TextBox13.Text = Trim(TextBox2.Text)
                        Form_kardaks_kalaa1.TextBox4.Text = ""
                        Form_kardaks_kalaa1.kardaks()
                        mabv = Form_kardaks_kalaa1.m_v_m
                    End If
                    ' TadadMablagVahed sets the decimals kept; with 2, a unit value of 1234.5678
                    ' is stored as 1234.57.
                    sqlcmmd.Parameters.AddWithValue("@mab_v", Math.Round(mabv, Convert.ToInt32(TadadMablagVahed)))
                    sqlcmmd.Parameters.AddWithValue("@noe", "b")
                    sqlcmmd.Parameters.AddWithValue("@sh_gabz", Val(TextBox1.Text))
                    sqlcmmd.Parameters.AddWithValue("@sh_amval", Val(DataGridView1.Rows(i).Cells(6).Value.ToString))
                    ' A failed line insert is reported and the loop goes on, so the remaining
                    ' checked rows are still saved.
                    Try
                        sqlcmmd.ExecuteNonQuery()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا ", , MessageBoxIcon.Error)
                    End Try

                End If
            Next

            ' Only when the grid had rows is the issue form opened modally on the same fiscal
            ' filter, warehouse and code_h.
            Form_Havale_Anbar_riyali_amval.shartsalmalideh = shartsalmalideh
            Form_Havale_Anbar_riyali_amval.TextBox7.Text = Val(TextBox7.Text)
            Form_Havale_Anbar_riyali_amval.TextBox10.Text = Trim(TextBox8.Text)
            Form_Havale_Anbar_riyali_amval.TextBox1.Text = code_h
            Form_Havale_Anbar_riyali_amval.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Posts the current record. It stops early if the fiscal-year test fails, if TextBox1 no
    ''' longer matches TextBox22 (reported as the code being open by user namekarbar), or if data()
    ''' fails.
    ''' </summary>
    Private Sub sabt_a()

        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", , MessageBoxIcon.Error) : Exit Sub

        If data() = False Then Exit Sub
        Try
            ' Commits a pending grid edit so sabt1 saves what is on screen.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        If Form_moro_asnad_a.b_hasab() = True Then


            ' Posting runs only when b_hasab passes and TextBox10 is empty; in every other case
            ' control falls straight to the TextBox6 refresh at the end.
            If Trim(TextBox10.Text) = "" Then
                ' The total without commas may have at most 12 characters; 1,234,567,890,123 has
                ' 13 and is refused. The GoTo skips posting but still refreshes TextBox6.
                If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", , MessageBoxIcon.Error) : GoTo payan_sabt

                ' sabt1 saves the form first, and the total in TextBox4 is checked for zero after
                ' it.
                sabt1()

                If Val(Replace(TextBox4.Text, ",", "")) = 0 Then Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", , MessageBoxIcon.Error) : Exit Sub


                If Trim(TextBox4.Text) = "" Then
                    Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", , MessageBoxIcon.Information)
                    Exit Sub
                End If

                Dim dt, dtc As New DataTable
                ' A row counts as incomplete when its unit value, item code or count is zero or
                ' null, or any of g1 to g4, code_k_m or code_k_t is zero. del_k deletes by the
                ' same condition, so the question matches what is removed.
                dtc = objDbfunctions.FunQry(" select *  from SoratjalaseTahvil2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and    ( mab_v='0' or mab_v is null  or code_k=0 or code_k is null or tadad=0 or tadad is null or  mab_v=0 or mab_v is null  or g1=0 or g2=0  or g3=0  or g4=0  or code_k_m=0 or code_k_t=0) and noe='b'", ClsFunction.DataType.DataTable)

                If dtc.Rows.Count > 0 Then
                    If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
                Else
                    ' With no incomplete rows, any existing havale_a2 line for the issue number in
                    ' TextBox6 blocks posting as already recorded.
                    dt = objDbfunctions.FunQry("select *   from havale_a2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox6.Text) & "  and noe='b'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then Pmsgbox.ShowMessage(1, "حواله فوق قبلا ثبت شده است", "خطا ", , MessageBoxIcon.Error) : Exit Sub

                    If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then GoTo payan_sabt

                End If

                ' Incomplete rows go first and db_show runs next. The total is then checked again,
                ' so nothing is posted when it is zero.
                del_k()

                db_show()

                If Val(Replace(TextBox4.Text, ",", "")) = 0 Then Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", , MessageBoxIcon.Error) : Exit Sub

                ' The accounting part's voucher window, which posts the minutes set_data.code_s -3 names.
                Dim sabt_sanada As New calriro.Form_sabt_sanada
                ' code_s goes in as -3 and is read back after the dialog closes. A value below 1,
                ' including -3 left unchanged or an exception swallowed below, stops before the
                ' header is marked.
                set_data.code_s = "-3"
                set_data.Qury = "SELECT *   FROM  SoratjalaseTahvil2   where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and  noe='b'   order by r "
                set_data.date_s = TextBox2.Text.Trim
                set_data.id_salmali = CInt(codesalmali)
                set_data.date_roze = RTrim(Form_main.data1)
                ' The fiscal year's own year (its start's), which the voucher window holds the voucher's date to.
                set_data.salmali = Val(sal)
                Dim SabtagmieyeAmval As Boolean = False

                ' The first cell of the first row of dtp switches SabtagmieyeAmval on.
                If dtp.Rows(0).Item(0) = True Then SabtagmieyeAmval = True

                If True Then
                    set_data.SabtagmieyeAmval = SabtagmieyeAmval
                    ' The code fields are zeroed so no earlier values carry into this voucher;
                    ' Shart carries TextBox15.
                    set_data.code_a = 0
                    set_data.code_da = 0
                    set_data.code_dy = 0
                    set_data.code_sh = 0
                    set_data.code_b = 0
                    set_data.Shart = TextBox15.Text.Trim
                    set_data.DateSanad = Trim(TextBox2.Text)
                    Try
                        sabt_sanada.ShowDialog()
                    Catch ex As Exception

                    End Try
                    If Val(set_data.code_s) < 1 Then Exit Sub

                    TextBox9.Text = set_data.code_s
                    ' The shared code_s goes back to -1 once the voucher number is kept in
                    ' TextBox9, so a later opening does not see it.
                    set_data.code_s = "-1"

                End If

                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = Form_voroda.con
                With cmd
                    ' The header is flagged sabt=1 and linked to the voucher number.
                    .CommandText = " update SoratjalaseTahvil1 set sabt=@sabt,code_s=@code_s where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " "
                    .CommandType = CommandType.Text
                    .Parameters.AddWithValue("@sabt", 1)
                    .Parameters.AddWithValue("@code_s", Val(TextBox9.Text))
                    .ExecuteNonQuery()
                End With
                Dim codeg, codeh As Integer
                codeg = Val(TextBox1.Text)
                codeh = Val(TextBox6.Text)
                ' TextBox1 is cleared and set back to the same number, so anything reacting to its
                ' change sees it as new; TextBox6 is restored after that.
                TextBox1.Clear()
                TextBox1.Text = codeg
                TextBox6.Text = codeh
payan_sabt:
            End If
        End If

        Dim dth As DataTable
        dth = New DataTable

        ' Reached on every path that does not exit early: TextBox6 is refilled from the record's
        ' stored code_h, or cleared when there is none.
        dth = objDbfunctions.FunQry("select code_h from SoratjalaseTahvil where code_g='" & Replace(TextBox1.Text, "'", "''") & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b' ", ClsFunction.DataType.DataTable)

        If dth.Rows.Count > 0 Then TextBox6.Text = Val(dth.Rows(0).Item(0).ToString) Else TextBox6.Clear()

    End Sub

    ''' <summary>
    ''' Deletes the incomplete rows, then the header row if no rows remain. The order matters,
    ''' because the header test reads SoratjalaseTahvil2 after the first delete.
    ''' </summary>
    Private Sub del_k()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = Form_voroda.con
        With cmd

            .CommandText = " delete from  SoratjalaseTahvil2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and   ( mab_v='0' or mab_v is null  or code_k=0 or code_k is null or tadad=0 or tadad is null or  mab_v=0 or mab_v is null  or g1=0 or g2=0  or g3=0  or g4=0  or code_k_m=0 or code_k_t=0)  and noe='b' "
            .CommandType = CommandType.Text
            .ExecuteNonQuery()
        End With

        Dim cmd1 As New SqlClient.SqlCommand
        cmd1.Connection = Form_voroda.con
        With cmd1

            .CommandText = " delete from  SoratjalaseTahvil1 where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and  code_g=" & Val(TextBox1.Text) & " and    code_g not in (select code_g from SoratjalaseTahvil2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and  code_g=" & Val(TextBox1.Text) & " and noe='b' ) "
            .CommandType = CommandType.Text
            .ExecuteNonQuery()

        End With
    End Sub

    ''' <summary>
    ''' The save toolbar button runs sabt_a.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click

        sabt_a()

    End Sub

End Class
