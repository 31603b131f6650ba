' Drives an edit screen for rows of budje_pishnahadi_hazineomrani, where the form-level prefix
' noe_filde (pi_, ms_, p_mt_ or mt_) chooses which stage's columns are read and which registration
' flag in budje_date is checked. Changing the code in t2 runs t2_textchang. That method fills the
' inputs from the matching row and works out whether the form must be locked. It then takes or
' respects a per-user lock in FrmFlag, calls set_sabt to apply the lock to the controls, and
' refreshes totals and grids. State passes between these methods through the shared sabt_form and
' flag fields. Under Option Compare Text, string comparisons such as the prefix tests are
' case-insensitive.
Option Compare Text
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies one of three control states. If code_g is 0, every input is disabled and only Print
    ''' stays on. If sabt_form is True, the form is also read-only but ToolStripButton1 stays
    ''' enabled. Otherwise inputs and editing buttons are enabled and ToolStripButton1 is disabled.
    ''' The code_g test comes first, so a zero code_g wins even when sabt_form is False.
    ''' </summary>
    Private Sub set_sabt()
        If code_g = 0 Then
            Me.SaveToolStripButton.Enabled = False
            Me.ToolStripButton1.Enabled = False
            Me.ToolStripButton3.Enabled = False
            Me.ToolStripButton4.Enabled = False
            Me.PrintToolStripButton.Enabled = True

            Me.ToolStripButton11.Enabled = False
            Me.ToolStripButton13.Enabled = False
            Me.ToolStripButton5.Enabled = False
            Me.ToolStripButton7.Enabled = False
            Me.NewToolStripButton.Enabled = False
            Me.t4.Enabled = False
            Me.t5.Enabled = False
            Me.t6.Enabled = False
            Me.t7.Enabled = False
            Me.t8.Enabled = False
            Me.t9.Enabled = False
            Me.t10.Enabled = False
            Me.t11.Enabled = False
            Me.t12.Enabled = False
            Me.t13.Enabled = False
            Me.t14.Enabled = False
            Me.t15.Enabled = False
            Me.t16.Enabled = False
            Me.t17.Enabled = False
            Me.t18.Enabled = False
            Me.t19.Enabled = False
            Me.cm1.Enabled = False
            Me.c1.Enabled = False
            Me.c2.Enabled = False
            Me.c3.Enabled = False
            Me.c4.Enabled = False
            Me.c5.Enabled = False
            Me.c6.Enabled = False
            Me.c7.Enabled = False
            Me.r1.Enabled = False
            Me.r2.Enabled = False
            Me.r3.Enabled = False

        ElseIf sabt_form = True Then
            Me.SaveToolStripButton.Enabled = False
            Me.ToolStripButton1.Enabled = True
            Me.ToolStripButton3.Enabled = False
            Me.ToolStripButton4.Enabled = False
            Me.PrintToolStripButton.Enabled = True

            Me.ToolStripButton11.Enabled = False
            Me.ToolStripButton13.Enabled = False
            Me.ToolStripButton5.Enabled = False
            Me.ToolStripButton7.Enabled = False
            Me.NewToolStripButton.Enabled = False
            Me.t4.Enabled = False
            Me.t5.Enabled = False
            Me.t6.Enabled = False
            Me.t7.Enabled = False
            Me.t8.Enabled = False
            Me.t9.Enabled = False
            Me.t10.Enabled = False
            Me.t11.Enabled = False
            Me.t12.Enabled = False
            Me.t13.Enabled = False
            Me.t14.Enabled = False
            Me.t15.Enabled = False
            Me.t16.Enabled = False
            Me.t17.Enabled = False
            Me.t18.Enabled = False
            Me.t19.Enabled = False
            Me.cm1.Enabled = False
            Me.c1.Enabled = False
            Me.c2.Enabled = False
            Me.c3.Enabled = False
            Me.c4.Enabled = False
            Me.c5.Enabled = False
            Me.c6.Enabled = False
            Me.c7.Enabled = False
            Me.r1.Enabled = False
            Me.r2.Enabled = False
            Me.r3.Enabled = False

        Else

            ' t13, t15 and t18 are not set in this branch, so they keep whatever Enabled state
            ' they had before; after a locked state they stay disabled.
            Me.SaveToolStripButton.Enabled = True
            Me.ToolStripButton1.Enabled = False
            Me.ToolStripButton3.Enabled = True
            Me.ToolStripButton4.Enabled = True
            Me.PrintToolStripButton.Enabled = True

            Me.ToolStripButton11.Enabled = True
            Me.ToolStripButton13.Enabled = True
            Me.ToolStripButton5.Enabled = True
            Me.ToolStripButton7.Enabled = True
            Me.NewToolStripButton.Enabled = True
            Me.t4.Enabled = True
            Me.t5.Enabled = True
            Me.t6.Enabled = True
            Me.t7.Enabled = True
            Me.t8.Enabled = True
            Me.t9.Enabled = True
            Me.t10.Enabled = True
            ' t11 stays disabled even when the rest of the form is editable.
            Me.t11.Enabled = False
            Me.t12.Enabled = True
            Me.t14.Enabled = True
            Me.t16.Enabled = True
            Me.t17.Enabled = True
            Me.t19.Enabled = True
            Me.cm1.Enabled = True
            Me.c1.Enabled = True
            Me.c2.Enabled = True
            Me.c3.Enabled = True
            Me.c4.Enabled = True
            Me.c5.Enabled = True
            Me.c6.Enabled = True
            Me.c7.Enabled = True
            Me.r1.Enabled = True
            Me.r2.Enabled = True
            Me.r3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves t2. If the current stage is already registered for these organization
    ''' codes and fiscal year, it shows an error and calls form_show. The checks only run while Save
    ''' is enabled and t4 is disabled. In the editable state that set_sabt sets, t4 is enabled, so
    ''' from that state the method returns at once.
    ''' </summary>
    Private Sub t2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.Leave
        If Me.SaveToolStripButton.Enabled = False Then Exit Sub
        If Me.t4.Enabled = True Then Exit Sub

        Dim dt3 As DataTable
        dt3 = New DataTable
        ' Each prefix maps to its own flag column in budje_date. Only the row count is used, so
        ' the selected column does not matter. A prefix matching none of the four runs no query,
        ' and the sub ends without a message.
        If noe_filde = "pi_" Then
            dt3 = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_pishnahadi='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            If dt3.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                form_show()
                Exit Sub
            End If
        End If
        If noe_filde = "ms_" Then
            dt3 = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_mosavab='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            If dt3.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                form_show()
                Exit Sub
            End If
        End If
        If noe_filde = "p_mt_" Then
            dt3 = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem_p='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            If dt3.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "متمم بودجه پیشنهادی ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                form_show()
                Exit Sub
            End If
        End If
        If noe_filde = "mt_" Then
            dt3 = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            If dt3.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "متمم بودجه مصوب ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                form_show()
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads the form for the code now in t2. sabt_form is reset to False so the lock is worked
    ''' out again from scratch on every change; any of the three checks below can set it back to
    ''' True.
    ''' </summary>
    Private Sub t2_textchang()
        reset_k()
        sabt_form = False
        Dim dt3 As DataTable
        dt3 = New DataTable

        ' Filters on the full key, down to code_t2, and only the first matching row is read.
        dt3 = objDbfunctions.FunQry(" SELECT    *  FROM  budje_pishnahadi_hazineomrani where salmali=" & Trim(id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'", ClsFunction.DataType.DataTable)

        If dt3.Rows.Count > 0 Then
            ' Column names are built from the prefix. For example, with noe_filde = "ms_" this
            ' reads column ms_salshoro, so the one table holds a separate set of columns for each
            ' stage.
            t4.Text = Trim(dt3.Rows(0).Item(noe_filde & "salshoro").ToString)
            Me.t5.Text = Trim(dt3.Rows(0).Item(noe_filde & "salpayan").ToString)
            Me.t6.Text = Trim(dt3.Rows(0).Item(noe_filde & "modateejra").ToString)
            Me.t7.Text = Trim(dt3.Rows(0).Item(noe_filde & "olaviat").ToString)
            Me.t8.Text = Trim(dt3.Rows(0).Item(noe_filde & "address").ToString)
            Me.t9.Text = Trim(dt3.Rows(0).Item(noe_filde & "karfarma").ToString)
            ' The check boxes and radio buttons take raw column values through implicit
            ' conversion, so these columns need values convertible to Boolean; a DBNull here
            ' raises an exception.
            c1.Checked = dt3.Rows(0).Item(noe_filde & "paymani")
            c2.Checked = dt3.Rows(0).Item(noe_filde & "amani")
            c3.Checked = dt3.Rows(0).Item(noe_filde & "garardadi")
            c4.Checked = dt3.Rows(0).Item(noe_filde & "sayer")

            c5.Checked = dt3.Rows(0).Item(noe_filde & "moamalati")
            c6.Checked = dt3.Rows(0).Item(noe_filde & "tamalok")
            c7.Checked = dt3.Rows(0).Item(noe_filde & "ejrayi")
            r1.Checked = dt3.Rows(0).Item(noe_filde & "jadid")
            r2.Checked = dt3.Rows(0).Item(noe_filde & "nimasakhte")
            r3.Checked = dt3.Rows(0).Item(noe_filde & "mostamer")
            ' A row saved with its stage's sabt column set locks the form.
            If dt3.Rows(0).Item(noe_filde & "sabt") = True Then
                sabt_form = True
            End If
        Else
            ' No row for this key, so every input is cleared and values from the previous code do
            ' not carry over.
            Me.t4.Text = ""
            Me.t5.Text = ""
            Me.t6.Text = ""
            Me.t7.Text = ""
            Me.t8.Text = ""
            Me.t9.Text = ""
            c1.Checked = False
            c2.Checked = False
            c3.Checked = False
            c4.Checked = False
            c5.Checked = False
            c6.Checked = False
            c7.Checked = False
            r1.Checked = False
            r2.Checked = False
            r3.Checked = False

        End If
        'Pishnahad'
        If noe_filde = "pi_" Then
            dt3 = objDbfunctions.FunQry("select sabt_pishnahadi from budje_date where sabt_pishnahadi='1' and code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        End If
        'Mosavab'
        If noe_filde = "ms_" Then
            dt3 = objDbfunctions.FunQry("select  sabt_mosavab from budje_date where sabt_mosavab='1' and code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        End If
        'Motamem pishnahadi'
        If noe_filde = "p_mt_" Then
            ' Selects sabt_motamem but filters on sabt_motamem_p; only the row count matters.
            dt3 = objDbfunctions.FunQry("select  sabt_motamem from budje_date where sabt_motamem_p='1' and code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        End If
        'Motamem mosavab'
        If noe_filde = "mt_" Then
            dt3 = objDbfunctions.FunQry("select  sabt_motamem from budje_date where sabt_motamem='1' and code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        End If

        ' If noe_filde matched none of the four prefixes, dt3 still holds the row query result, so
        ' a found row also locks the form here.
        If dt3.Rows.Count > 0 Then
            sabt_form = True
        End If

        flag = False
        ' Removes any lock row this user holds for this form, stage and organization codes, so
        ' moving to another code releases the previous one. FrmName joins the form name and the
        ' prefix, so each stage is locked separately.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & noe_filde & "'   and CodeKarbar =" & set_data.code & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Looks for another user's lock on the same code. If one exists, the form becomes
        ' read-only and flag is set to show the lock belongs to someone else.
        dt3 = objDbfunctions.FunQry_sys(" select *  from FrmFlag where FrmName='" & Me.Name.Trim & noe_filde & "'   and CodeKarbar <>" & set_data.code & "  and code =" & Val(Me.t2.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt3.Rows.Count > 0 Then
            sabt_form = True
            flag = True
        Else
            flag = False
            ' Val reads the leading number in t2, so empty or non-numeric text gives 0 and no lock
            ' is taken. For input "15", a lock row is inserted whose code is the trimmed text with
            ' any single quotes doubled.
            If Val(Me.t2.Text) > 0 Then
                objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & noe_filde & "','" & Me.t2.Text.Trim.Replace("'", "''") & "','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
            End If
        End If

        ' set_sabt depends on sabt_form, which is final only after all three lock checks above, so
        ' it must run here. Totals and grids are refreshed after it.
        set_sabt()
        set_jammablag()
        dg_show1()
        dg_show2()
    End Sub
    ''' <summary>
    ''' Every edit of t2, including each typed character, reruns the whole load and lock cycle and
    ''' all its database queries.
    ''' </summary>
    Private Sub t2_TextChanged(sender As System.Object, e As System.EventArgs) Handles t2.TextChanged
        t2_textchang()
    End Sub

    Private Sub t4_TextChanged(sender As Object, e As EventArgs) Handles t4.TextChanged
        ' Text that is exactly "0" after trimming is cleared, so zero values loaded from the
        ' database show as empty. Clear raises TextChanged again with an empty string, which stops
        ' here.
        If Trim(t4.Text) = "0" Then t4.Clear()

    End Sub

    Private Sub t5_TextChanged(sender As Object, e As EventArgs) Handles t5.TextChanged
        ' Same zero-to-empty rule as t4.
        If Trim(t5.Text) = "0" Then t5.Clear()

    End Sub

    Private Sub t6_TextChanged(sender As Object, e As EventArgs) Handles t6.TextChanged
        ' Same zero-to-empty rule as t4.
        If Trim(t6.Text) = "0" Then t6.Clear()

    End Sub

    Private Sub t7_TextChanged(sender As Object, e As EventArgs) Handles t7.TextChanged
        ' Same zero-to-empty rule as t4.
        If Trim(t7.Text) = "0" Then t7.Clear()

    End Sub

End Class
