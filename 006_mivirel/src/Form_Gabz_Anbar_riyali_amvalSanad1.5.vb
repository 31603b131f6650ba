' Records a type 'b' document for the code in TextBox1 under the code_a value in TextBox7, then
' builds a linked havale from the ticked grid rows. sabt_a is the entry point. It runs a chain of
' guards and warns about incomplete g_anbar2 rows. It can then get a document number through
' Form_sabt_sanada, marks g_anbar1 as recorded and calls sabt_havale. sabt_havale writes one
' havale_a1 header and one havale_a2 row per ticked grid line, then opens
' Form_Havale_Anbar_riyali_amval on that code_h. All SQL here places shartsalmalideh directly
' before code_a, so it must be empty or a condition ending in a conjunction.
Imports Fensaro
Imports calriro

Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only read in the error shown when TextBox1 and TextBox22 disagree.
    ''' </summary>
    Private namekarbar As String

    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the havale code_h: sabt_havale reuses a positive value, and sabt_a reloads it from
    ''' g_anbar when it finishes.
    ''' </summary>
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Writes the havale header and lines for the current code. It relies on sabt_a having already
    ''' recorded the g_anbar2 rows, and returns silently when none of them has havale_moshatgim='1'.
    ''' </summary>
    Private Sub sabt_havale()
        Try
            ' Leaving the current cell pushes a pending edit, such as a just-ticked checkbox in
            ' column 7, into the cell before the loop reads it; a failure to leave is ignored.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        Dim dth As New DataTable
        dth = objDbfunctions.FunQry(" select * from g_anbar2 where code_g='" & Val(TextBox1.Text) & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "   and noe='" & "b" & "' and havale_moshatgim='1' ", ClsFunction.DataType.DataTable)
        If dth.Rows.Count < 1 Then
            Exit Sub
        End If
        Dim code_h As Integer = 1
        ' A positive TextBox6 keeps the existing code_h; otherwise the next number is taken for
        ' this code_a and type 'b'.
        If Val(TextBox6.Text) > 0 Then
            code_h = Val(TextBox6.Text)
        Else
            dth = objDbfunctions.FunQry(" select max(code_h) from havale_a1 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "  and noe='" & "b" & "' ", ClsFunction.DataType.DataTable)
            If dth.Rows.Count > 0 Then
                ' MAX over no rows returns one NULL row, Val of its empty text is 0, so the first
                ' havale gets 1; a stored maximum of 14 gives 15.
                code_h = Val(dth.Rows(0)(0).ToString) + 1
            End If
        End If


        Dim r1 As Integer = 1
        dth = objDbfunctions.FunQry(" select max(r) from havale_a2 where  code_h=" & Val(TextBox6.Text) & "  and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "  and noe='" & "b" & "' ", ClsFunction.DataType.DataTable)
        ' As with code_h, a NULL maximum makes r1 = 1.
        If dth.Rows.Count > 0 Then
            r1 = Val(dth.Rows(0)(0).ToString) + 1
        End If
        Dim mabMab As Boolean = False
        Dim dtMabMab As New DataTable
        ' When the first sabt_asnad row has CopyMabHavale True, the unit amount is copied from
        ' grid column 10; otherwise it is recomputed for each line below.
        dtMabMab = objDbfunctions.FunQry("select CopyMabHavale from sabt_asnad  ", ClsFunction.DataType.DataTable)
        If dtMabMab.Rows.Count > 0 Then
            If dtMabMab.Rows(0)(0) = True Then
                mabMab = True
            End If
        End If

        Dim Sqlc As New SqlClient.SqlCommand
        Sqlc.Connection = Form_voroda.con
        Sqlc.CommandText = "insert into havale_a1(salmali,code_h,date,sharh,code_a,falag,sh_gabz,noe)values(@salmali,@code_h,@date,@sharh,@code_a,@falag,@sh_gabz,@noe)"
        Sqlc.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        Sqlc.Parameters.AddWithValue("@code_h", code_h)
        Sqlc.Parameters.AddWithValue("@date", TextBox2.Text)
        Sqlc.Parameters.AddWithValue("@sharh", "")
        Sqlc.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        Sqlc.Parameters.AddWithValue("@falag", 0)
        Sqlc.Parameters.AddWithValue("@sh_gabz", Val(TextBox1.Text))
        Sqlc.Parameters.AddWithValue("@noe", "b")
        ' Any error from the header insert is discarded and the line loop still runs.
        Try

            Sqlc.ExecuteNonQuery()

        Catch ex As Exception

        End Try
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Only rows whose checkbox in column 7 is True become havale_a2 lines.
                If DataGridView1.Rows(i).Cells(7).Value = True Then
                    Dim Sqlc1 As New SqlClient.SqlCommand
                    Sqlc1.Connection = Form_voroda.con
                    Sqlc1.CommandText = "insert into havale_a2(salmaliKh,code_gKh,rKh,salmali,code_h,code_a,r,code_k_k,code_m_k,code_h_k,tadad,mab_v,noe,sh_gabz,sh_amval)values(@salmaliKh,@code_gKh,@rKh,@salmali,@code_h,@code_a,@r,@code_k_k,@code_m_k,@code_h_k,@tadad,@mab_v,@noe,@sh_gabz,@sh_amval)"

                    ' Columns 32, 1 and 2 carry the source row's salmali, code_g and r, so each
                    ' line points back to the g_anbar2 row it came from.
                    Sqlc1.Parameters.AddWithValue("@salmaliKh", Val(DataGridView1.Rows(i).Cells(32).Value.ToString))
                    Sqlc1.Parameters.AddWithValue("@code_gKh", Val(DataGridView1.Rows(i).Cells(1).Value.ToString))
                    Sqlc1.Parameters.AddWithValue("@rKh", Val(DataGridView1.Rows(i).Cells(2).Value.ToString))
                    Sqlc1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    Sqlc1.Parameters.AddWithValue("@code_h", code_h)
                    Sqlc1.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                    ' Numbering follows the grid index, so unticked rows leave gaps. With r1 = 1,
                    ' grid rows 0 and 2 get r = 1 and r = 3.
                    Sqlc1.Parameters.AddWithValue("@r", i + r1)
                    Sqlc1.Parameters.AddWithValue("@code_k_k", Val(DataGridView1.Rows(i).Cells(12).Value.ToString))
                    Sqlc1.Parameters.AddWithValue("@code_m_k", Val(DataGridView1.Rows(i).Cells(13).Value.ToString))
                    Sqlc1.Parameters.AddWithValue("@code_h_k", Val(DataGridView1.Rows(i).Cells(3).Value.ToString))
                    Sqlc1.Parameters.AddWithValue("@tadad", Val(DataGridView1.Rows(i).Cells(9).Value.ToString))
                    Dim mab_v As Double = Val(DataGridView1.Rows(i).Cells(10).Value.ToString)


                    If Not mabMab Then

                        ' Resets Form_kardaks_kalaa1, feeds it code_a, the two item codes from
                        ' columns 12 and 13 and the document date, runs kardaks, and takes the
                        ' computed unit amount from m_v_m.
                        Form_kardaks_kalaa1.new1()
                        Form_kardaks_kalaa1.TextBox6.Text = Val(TextBox7.Text)
                        Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.Rows(i).Cells(12).Value.ToString)
                        Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.Rows(i).Cells(13).Value.ToString)
                        Form_kardaks_kalaa1.TextBox13.Text = Trim(TextBox2.Text)
                        Form_kardaks_kalaa1.TextBox4.Text = ""
                        Form_kardaks_kalaa1.kardaks()
                        mab_v = Form_kardaks_kalaa1.m_v_m

                    End If
                    ' Math.Round uses banker's rounding: with TadadMablagVahed = 2, 1234.5678
                    ' becomes 1234.57, and with 0 digits 2.5 becomes 2.
                    Sqlc1.Parameters.AddWithValue("@mab_v", Math.Round(mab_v, Convert.ToInt32(TadadMablagVahed)))

                    Sqlc1.Parameters.AddWithValue("@noe", "b")
                    Sqlc1.Parameters.AddWithValue("@sh_gabz", Val(TextBox1.Text))
                    Sqlc1.Parameters.AddWithValue("@sh_amval", Val(DataGridView1.Rows(i).Cells(6).Value.ToString))
                    Try

                        Sqlc1.ExecuteNonQuery()

                    Catch ex As Exception
                        ' A failed line is reported and the loop goes on with the next row, so a
                        ' havale can end up with only some of its lines.
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End Try
                End If

            Next
            ' The other form receives the same year filter, code_a, the TextBox8 text and the
            ' code_h just used, then opens modally; this only happens when the grid has rows.
            Form_Havale_Anbar_riyali_amval.shartsalmalideh = shartsalmalideh
            Form_Havale_Anbar_riyali_amval.TextBox7.Text = Val(TextBox7.Text)
            Form_Havale_Anbar_riyali_amval.TextBox10.Text = Trim(TextBox8.Text)
            Form_Havale_Anbar_riyali_amval.TextBox1.Text = code_h

            Form_Havale_Anbar_riyali_amval.ShowDialog()
        End If


    End Sub

    ''' <summary>
    ''' Saves the current document. Each guard that fails exits early. Paths that get past them, or
    ''' that go round them through the b_hasab, TextBox10 or digit-count branches, end by reloading
    ''' TextBox6 from g_anbar.
    ''' </summary>
    Private Sub sabt_a()

        ' Nothing is saved when ClsFunction.test_bastan_salmali rejects the year held in
        ' Form_main.TextBox5.
        If Not ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) Then
            Exit Sub
        End If

        ' A TextBox1 value that differs from TextBox22 is reported as opened by another user, and
        ' the save stops.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        If Not data() Then
            Exit Sub
        End If
        Try
            ' Commits the cell being edited so sabt1 and the later queries see the grid's latest
            ' values.
            DataGridView1.EndEdit()

        Catch ex As Exception

        End Try
        If Form_moro_asnad_a.b_hasab() Then
            If Trim(TextBox10.Text) = "" Then
                ' Thousands separators are stripped before counting, so "1,234,567,890,123"
                ' becomes 13 characters and is rejected.
                If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
                    Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Else


                    ' sabt1 runs before the total check, so TextBox4 is tested for zero only after
                    ' it has been written.
                    sabt1()
                    If Val(Replace(TextBox4.Text, ",", "")) = 0 Then
                        Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Exit Sub
                    End If
                    If Trim(TextBox4.Text) = "" Then

                        Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    Dim dt As New DataTable
                    Dim dct As New DataTable
                    ' The incomplete-row query has four forms. When a sabt_asnad row has
                    ' ShAmval='1', a zero sh_amval also counts as incomplete. When SystemAvSanad
                    ' is set, zero g1/g2 count too, as do rows whose code_h1/code_h2 match a
                    ' linked ertabat_zirgroh_vabaste entry while v11/v12 is zero.
                    dct = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='" & "1" & "' ", ClsFunction.DataType.DataTable)
                    If dct.Rows.Count > 0 Then
                        If Fensaro.set_narmafzar.SystemAvSanad Then
                            dt = objDbfunctions.FunQry(" select *  from g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and    ( mab_v='0' or mab_v is null  or code_k=0 or code_k is null or tadad=0 or tadad is null or  mab_v=0 or mab_v is null or  sh_darkhast=0 or  sh_amval=0 or g1=0 or g2=0  or (code_h1 in (select code_h from " & Fensaro.set_data.databaseName & ".dbo.ertabat_zirgroh_vabaste  where ertabat='" & "1" & "' and code_groh >0 and g_anbar2.g1=code_g  and g_anbar2.k1=code_k and   g_anbar2.m1=code_m  and g_anbar2.t11=code_t  and g_anbar2.t21=code_t2 and   g_anbar2.salmali=salmali)and v11='0')   or (code_h2 in (select code_h from " & Fensaro.set_data.databaseName & ".dbo.ertabat_zirgroh_vabaste  where  ertabat='" & "1" & "' and code_groh >0 and g_anbar2.g2=code_g  and g_anbar2.k2=code_k and   g_anbar2.m2=code_m  and g_anbar2.t12=code_t  and g_anbar2.t22=code_t2 and   g_anbar2.salmali=salmali) and v12=0)     ) and noe='" & "b" & "'", ClsFunction.DataType.DataTable)

                        Else

                            dt = objDbfunctions.FunQry(" select *  from g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and    ( mab_v='0' or mab_v is null  or code_k=0 or code_k is null or tadad=0 or tadad is null or  mab_v=0 or mab_v is null or  sh_darkhast=0 or  sh_amval=0     ) and noe='" & "b" & "'", ClsFunction.DataType.DataTable)

                        End If
                    Else
                        If Fensaro.set_narmafzar.SystemAvSanad Then
                            dt = objDbfunctions.FunQry(" select *  from g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and    ( mab_v='0' or mab_v is null  or code_k=0 or code_k is null or tadad=0 or tadad is null or  mab_v=0 or mab_v is null or  sh_darkhast=0 or g1=0 or g2=0  or (code_h1 in (select code_h from " & Fensaro.set_data.databaseName & ".dbo.ertabat_zirgroh_vabaste  where  ertabat='" & "1" & "' and code_groh >0 and g_anbar2.g1=code_g  and g_anbar2.k1=code_k and   g_anbar2.m1=code_m  and g_anbar2.t11=code_t  and g_anbar2.t21=code_t2 and   g_anbar2.salmali=salmali)and v11='0')   or (code_h2 in (select code_h from " & Fensaro.set_data.databaseName & ".dbo.ertabat_zirgroh_vabaste  where  ertabat='" & "1" & "' and code_groh >0 and g_anbar2.g2=code_g  and g_anbar2.k2=code_k and   g_anbar2.m2=code_m  and g_anbar2.t12=code_t  and g_anbar2.t22=code_t2 and   g_anbar2.salmali=salmali) and v12=0)     ) and noe='" & "b" & "'", ClsFunction.DataType.DataTable)

                        Else
                            dt = objDbfunctions.FunQry(" select *  from g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and    ( mab_v='0' or mab_v is null  or code_k=0 or code_k is null or tadad=0 or tadad is null or  mab_v=0 or mab_v is null or  sh_darkhast=0     ) and noe='" & "b" & "'", ClsFunction.DataType.DataTable)

                        End If

                    End If
                    ' The prompt warns that incomplete rows will be removed if saving continues;
                    ' No abandons the save before anything else is written.
                    If dt.Rows.Count > 0 Then
                        If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    Else


                        ' With no incomplete rows, an existing havale_a2 under TextBox6's code_h
                        ' blocks the save as already registered.
                        dt = objDbfunctions.FunQry("select *   from havale_a2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox6.Text) & "  and noe='" & "b" & "'  ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then

                            Pmsgbox.ShowMessage(1, "حواله فوق قبلا ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                        Else
                            ' Declining jumps past all writes but still reaches the TextBox6
                            ' reload at the end.
                            GoTo payan_sabt
                        End If

                    End If
                    ' del_k and db_show run on both confirmed paths, and the total is checked for
                    ' zero again afterwards.
                    del_k()
                    db_show()
                    If Val(Replace(TextBox4.Text, ",", "")) = 0 Then
                        Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Exit Sub
                    End If

                    Dim k1 As New Form_sabt_sanada

                    ' "-1" is a sentinel: if it is still there after the dialog, no document
                    ' number was produced and the save stops before g_anbar1 is marked.
                    calriro.set_data.code_s = "-1"

                    ' The dialog reads the document's g_anbar2 rows in r order through this query.
                    calriro.set_data.Qury = "SELECT *   FROM  g_anbar2   where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and  noe='" & "b" & "'   order by r "

                    calriro.set_data.date_s = TextBox2.Text.Trim
                    calriro.set_data.id_salmali = codesalmali
                    calriro.set_data.date_roze = RTrim(Form_main.data1)
                    Dim mabx As Boolean = False
                    ' Reads the first row of dtp unchecked; its flag becomes SabtagmieyeAmval for
                    ' the dialog.
                    If dtp.Rows(0)(0) = True Then
                        mabx = True
                    End If
                    ' Without SystemAvSanad no dialog is shown, and TextBox9 keeps whatever
                    ' document number it already held.
                    If Fensaro.set_narmafzar.SystemAvSanad Then
                        calriro.set_data.SabtagmieyeAmval = mabx
                        calriro.set_data.code_a = 0
                        calriro.set_data.code_da = 0
                        calriro.set_data.code_dy = 0
                        calriro.set_data.code_sh = 0
                        calriro.set_data.code_b = 0
                        calriro.set_data.Shart = TextBox15.Text.Trim
                        calriro.set_data.DateSanad = Trim(TextBox2.Text)
                        k1.ShowDialog()


                        If calriro.set_data.code_s = "-1" Then
                            Exit Sub
                        Else

                            TextBox9.Text = calriro.set_data.code_s
                            ' Restores the sentinel so a later save cannot mistake this number for
                            ' a new one.
                            calriro.set_data.code_s = "-1"
                        End If
                    End If


                    Dim Sqlc As New SqlClient.SqlCommand
                    Sqlc.Connection = Form_voroda.con
                    ' Marks the g_anbar1 header as recorded and stores the document number; unlike
                    ' the havale inserts, this command is not wrapped in Try, so a failure ends
                    ' the method with an exception.
                    Sqlc.CommandText = "" & _
                        " update g_anbar1 set sabt=@sabt,code_s=@code_s where noe='" & "b" & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " "
                    Sqlc.CommandType = CommandType.Text


                    Sqlc.Parameters.AddWithValue("@sabt", 1)
                    Sqlc.Parameters.AddWithValue("@code_s", Val(TextBox9.Text))


                    Sqlc.ExecuteNonQuery()
                    Dim ck1 As Integer
                    Dim ck2 As Integer
                    ' Integer copies turn the text into plain numbers, e.g. "007" becomes 7.
                    ck1 = Val(TextBox1.Text)
                    ck2 = Val(TextBox6.Text)


                    ' Clearing first makes the reassignment a real change of Text, so any
                    ' TextChanged handling runs even when the value is the same.
                    TextBox1.Clear()

                    TextBox1.Text = ck1
                    TextBox6.Text = ck2



                    ' The havale is written only after g_anbar1 is marked, and it uses the code_h
                    ' restored in TextBox6.
                    sabt_havale()
payan_sabt:
                End If
            End If
        End If
        Dim dth As New DataTable
        ' Reloads code_h for this code_g from g_anbar, or clears TextBox6 when none exists, so a
        ' later save computes a fresh number.
        dth = objDbfunctions.FunQry("select code_h from g_anbar where code_g='" & Replace(TextBox1.Text, "'", "''") & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='" & "b" & "' ", ClsFunction.DataType.DataTable)
        If dth.Rows.Count > 0 Then
            TextBox6.Text = Val(dth.Rows(0)(0).ToString)
        Else
            TextBox6.Clear()
        End If


    End Sub
End Class
