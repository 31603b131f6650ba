' Event handlers for a form that ties a header record in p_As_Pardakht_Hogog_sarbarg to a year and
' month. The header is picked by the number in t1, the year comes from t6 and the month from c1.
' ButtonX6 runs a chain of checks before it saves the period to that header and opens
' M_Frm_As_Pardakht_Hogog_Per1A. The checks are: date-range rules, the end of the fiscal year, a
' posted voucher in sanad2, and at least one row in p_As_Pardakht_mazaya. Every query filters on
' the set_data unit codes (code_a, code_sh, code_b, code_da, code_dy), and most also filter on
' id_salmali. Closing the form writes the form's own unit codes back into set_data. c2 switches
' the t11–t15 and tt1–tt4 inputs between editable and cleared.
Imports Miritor.modPublic

Partial Public Class M_Frm_As_Pardakht_Hogog1A
    Inherits System.Windows.Forms.Form

    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        Dim salo_mal As String
        Dim dt32, dt22 As DataTable
        Dim dar_lplayst As Boolean
        Dim nemidonam As String

        ' When c3 is on index 1, t6 must be a year of at least 1300; on failure focus goes to ta1,
        ' not t6.
        If c3.SelectedIndex = 1 Then
            If Val(t6.Text) < 1300 Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ta1.Focus()
                Exit Sub
            End If
        End If

        ' With c3 on index 1, the "from" year in TextboxX_chekadAll1 must also be at least 1300
        ' and must not come after t6.
        If Val(TextboxX_chekadAll1.Text) < 1300 And c3.SelectedIndex = 1 Then
            Pmsgbox.ShowMessage(1, "لطفا (تاریخ از) را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If

        If Val(TextboxX_chekadAll1.Text) > Val(t6.Text) And c3.SelectedIndex = 1 Then
            Pmsgbox.ShowMessage(1, "لطفا (تاریخ از) را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If
        ' In the same year the months are compared by combo index: a "from" year of 1401 with
        ' Combobox_chekad1 on index 5 and c1 on index 3 is rejected, because 3 < 5.
        If Val(TextboxX_chekadAll1.Text) = Val(t6.Text) And c1.SelectedIndex < Combobox_chekad1.SelectedIndex And c3.SelectedIndex = 1 Then
            Pmsgbox.ShowMessage(1, "لطفا (تاریخ از) را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If
        dt32 = New DataTable

        ' Builds "<year>/<set_mah(month)>/01" for comparison with the fiscal year's payan value.
        salo_mal = Trim(t6.Text) + "/" + DateFunction.set_mah(c1.SelectedIndex + 1).ToString + "/01"

        dt32 = objDbfunctions.FunQry("select payan from p_sal_mali where code=" & set_data.id_salmali.ToString & _
                                     "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" _
                                     & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        Try
            ' This is a plain string comparison, so it only orders dates correctly when both
            ' strings share one layout. If the query returns no row, the exception is swallowed
            ' and the range check is skipped.
            If Trim(dt32.Rows(0)(0).ToString) < Trim(salo_mal) Then
                Pmsgbox.ShowMessage(1, "تاریخ در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t6.Focus()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        dt22 = New DataTable

        dt22 = objDbfunctions.FunQry("select distinct code_estakhdam from p_M_Mohasebe_Hogog where sal_jari='" _
                             & Replace(Trim(t6.Text), "'", "''") & "' and  mah_jari='" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString _
                             & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh _
                             & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da _
                             & "' and code_dy='" & set_data.code_dy & "'  and code_p in (select code_p from  p_As_Pardakht_Hogog where code='" & Val(t1.Text) & "'" _
                             & "       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" _
                             & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  salmali='" _
                             & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh _
                             & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da _
                             & "' and code_dy='" & set_data.code_dy & "'   )", ClsFunction.DataType.DataTable)


        ' A month counts as posted if sanad2 holds any voucher of this unit whose noe_atf starts with
        ' "shr_<year>_<month>_", "shrEidi_<year>_<month>_" or "shrMat_<year>_<month>_". They are
        ' tried in that order, and each later query runs only while nothing has matched yet.
        dar_lplayst = True
        nemidonam = Trim("shr_" & Trim(t6.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_")
        dt22 = objDbfunctions.FunQry("select code_s from sanad2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and noe_atf like '" & Replace(nemidonam, "'", "''") & "%' ", ClsFunction.DataType.DataTable)
        If dt22.Rows.Count < 1 Then dar_lplayst = False
        If dar_lplayst = False Then
            dt22 = objDbfunctions.FunQry("select code_s from sanad2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and noe_atf like 'shrEidi_" & Replace(Trim(t6.Text), "'", "''") & "_" & _
                                                    DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_%' ", ClsFunction.DataType.DataTable)
            If dt22.Rows.Count > 0 Then dar_lplayst = True

        End If
        If dar_lplayst = False Then
            dt22 = objDbfunctions.FunQry("select code_s from sanad2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and noe_atf like 'shrMat_" & Replace(Trim(t6.Text), "'", "''") & "_" & _
                                                   DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_%' ", ClsFunction.DataType.DataTable)
            If dt22.Rows.Count > 0 Then dar_lplayst = True

        End If
        If dar_lplayst = False Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق سند ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dar_lplayst = False

            Exit Sub
        End If

        ' Stores the chosen year, the raw month number (c1 index + 1, not passed through set_mah)
        ' and c3's index as noe_mande on the header. This runs before the mazaya check, so the
        ' header is updated even when that check then stops the method.
        objDbfunctions.FunQry(" update  p_As_Pardakht_Hogog_sarbarg set sal='" & Val(t6.Text) & "',mah='" & Val(c1.SelectedIndex + 1).ToString & "',noe_mande='" & Val(c3.SelectedIndex) _
                   & "' where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh _
                    & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da _
                   & "' and code_dy='" & set_data.code_dy & "'  and code='" & Val(t1.Text) _
                  & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" _
                    & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


        ' Requires at least one mazaya row saved under this header code for the current fiscal
        ' year and unit; otherwise the method exits before the dialog opens.
        dt22 = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where   salmali='" & set_data.id_salmali _
                   & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" _
                    & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy _
                    & "'  and  code='" & Val(t1.Text) & "'  ", ClsFunction.DataType.DataTable)

        If dt22.Rows.Count < 1 Then Pmsgbox.ShowMessage(1, "لطفا مزایای مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub

        ' noe_atf takes the form "sph_<year>_<month>_<code>". For example, with year 1402, set_mah
        ' returning "3" and code 7, it becomes "sph_1402_3_7". It is set before the dialog opens,
        ' and any exception from the dialog is swallowed.
        noe_atf = Trim("sph_" & Trim(t6.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
        Try
            M_Frm_As_Pardakht_Hogog_Per1A.ShowDialog()
            M_Frm_As_Pardakht_Hogog_Per1A.Dispose()
        Catch ex As Exception

        End Try

        ' After the dialog closes, a positive amount in t8 or any text in t3 locks c3, c1 and t6
        ' so the period cannot change. CDec needs t8 to be numeric once commas are removed; for
        ' example, "1,250,000" becomes 1250000.
        If CDec(Replace(t8.Text, ",", "")) > 0 Or t3.Text <> "" Then
            c3.Enabled = False
            c1.Enabled = False
            t6.Enabled = False
        Else
            c3.Enabled = True
            c1.Enabled = True
            t6.Enabled = True

        End If


    End Sub
    ''' <summary>
    ''' Proposes the next header code for the current fiscal year and unit as the highest existing
    ''' code plus one.
    ''' </summary>
    Function max_code() As Integer
        Dim dt3 As DataTable
        Dim i As Integer = 1


        dt3 = New DataTable

        dt3 = objDbfunctions.FunQry(" select max(code) from p_As_Pardakht_Hogog_sarbarg where salmali='" & set_data.id_salmali _
            & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" _
            & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' MAX over no rows still yields one row holding NULL; its ToString is empty, Val gives 0,
        ' and the result is 1. If the table returns no row at all, i keeps its initial 1.
        If dt3.Rows.Count > 0 Then

            i = Val(dt3.Rows(0)(0).ToString) + 1
        End If

        Return i


    End Function

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' c2 index 1 opens Form_tarif_hasab and any other index opens B_Frm_sazeman. The default
        ' instance is disposed after each modal use so the next open starts fresh.
        If c2.SelectedIndex = 1 Then
            Form_tarif_hasab.ShowDialog()
            Form_tarif_hasab.Dispose()
        Else
            B_Frm_sazeman.ShowDialog()
            B_Frm_sazeman.Dispose()
        End If


    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Close()
    End Sub

    Private Sub Form_As_Pardakht_Hogog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' VB's And binds tighter than Or, so this reads as (t3 = 0 And t8 > 0) Or t1 disabled. For
        ' example, t3 "0" with t8 "500" cancels the close, and so does a disabled t1 whatever the
        ' amounts are.
        If Val(t3.Text) = 0 And CDec(Replace(t8.Text, ",", "")) > 0 Or t1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If

        ' The form-level code_a … code_dy values and DateSalentekhabi are written back into
        ' set_data on every close attempt, including ones cancelled just above.
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy

        set_data.setSalmali(modPublic.DateSalentekhabi)
    End Sub

    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown

        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        ElseIf e.KeyCode = Keys.F1 And ToolStripButton2.Enabled = False Then
            Form_Tarif_Deh_a.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Form-wide shortcuts: Escape closes, F2 runs reset, F4 sabt, F5 delete, F6 print and F8 edit.
    ''' </summary>
    Private Sub Form_As_Pardakht_Hogog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then

            Call delete()
        ElseIf e.KeyCode = Keys.F4 Then
            Call sabt()


        ElseIf e.KeyCode = Keys.F8 Then

            Call edit()

        ElseIf e.KeyCode = Keys.F2 Then
            Call reset()
        ElseIf e.KeyCode = Keys.F6 Then

            Call print()
        End If

    End Sub

    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        Dim dt5 As DataTable
        ' On index 0 the inputs stay locked when t3 already holds a positive number. Otherwise the
        ' unit's kotrol_sh_chek is loaded from samat and the inputs are unlocked.
        If c2.SelectedIndex = 0 Then
            t9.Clear()

            If Val(t3.Text) > 0 Then
                t11.Enabled = False
                t12.Enabled = False

                t15.Enabled = False

                tt1.Enabled = False

                tt2.Enabled = False

                tt3.Enabled = False

                tt4.Enabled = False
            Else
                dt5 = New DataTable

                dt5 = objDbfunctions.FunQry("select kotrol_sh_chek from samat       where code_a='" & set_data.code_a _
                             & "'  and code_sh='" & set_data.code_sh & "' and code_b='" _
                             & set_data.code_b & "' and code_da='" & set_data.code_da _
                             & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

                ' control_shomare_chek is only overwritten when samat has a row for this unit, so
                ' with no row it keeps its previous value.
                If dt5.Rows.Count > 0 Then
                    control_shomare_chek = dt5.Rows(0).Item(0)
                End If

                t9.Clear()

                t11.Enabled = True
                t12.Enabled = True
                t15.Enabled = True

                tt1.Enabled = True
                tt2.Enabled = True
                tt3.Enabled = True
                tt4.Enabled = True

            End If

        Else

            ' Any other c2 index clears every input including t13 and t14, but disables only t11,
            ' t12, t15 and tt1–tt4; t13 and t14 keep their current Enabled state.
            t9.Clear()
            t11.Clear()
            t12.Clear()

            t13.Clear()
            t14.Clear()
            t15.Clear()


            tt1.Clear()
            tt2.Clear()
            tt3.Clear()
            tt4.Clear()


            t11.Enabled = False
            t12.Enabled = False

            t15.Enabled = False

            tt1.Enabled = False

            tt2.Enabled = False

            tt3.Enabled = False

            tt4.Enabled = False



        End If


    End Sub
End Class
