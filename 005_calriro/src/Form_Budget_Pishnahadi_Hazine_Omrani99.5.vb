' Loads one budget record into the form and decides whether it may be edited. Each change to t2
' reads the matching row of budje_pishnahadi_hazineomrani, using the columns whose names start
' with noe_filde. Three checks can set sabt_form and lock the form: the row's own sabt column, a
' saved flag in budje_date for the same set_data codes and fiscal year, and a FrmFlag row that
' another user holds for the same code. set_sabt then turns code_g and sabt_form into enabled or
' read-only controls. Option Compare Text makes string tests such as noe_filde = "pi_" ignore
' case.
Option Compare Text

Imports System.Data.OleDb
Imports System.Drawing.Imaging

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the controls to one of three states, checked in order. A code_g of 0 comes first and
    ''' beats sabt_form. A saved or locked entry comes next. Anything else is editable, so sabt_form
    ''' must be final before this is called.
    ''' </summary>
    Private Sub set_sabt()
        ' With no code_g selected, every input and toolbar button is off except Print, and the
        ' grid is read-only.
        If code_g = 0 Then
            Me.SaveToolStripButton.Enabled = False
            Me.ToolStripButton1.Enabled = False
            Me.ToolStripButton3.Enabled = False
            Me.ToolStripButton4.Enabled = False
            Me.PrintToolStripButton.Enabled = True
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
            Me.DataGridView1.ReadOnly = True

        ElseIf sabt_form = True Then
            Me.SaveToolStripButton.Enabled = False
            Me.ToolStripButton1.Enabled = True
            Me.ToolStripButton3.Enabled = False
            Me.ToolStripButton4.Enabled = False
            Me.PrintToolStripButton.Enabled = True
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
            Me.DataGridView1.ReadOnly = True
        Else
            ' Editable state. t11 stays disabled here too. t13, t15 and t18 are not set in this
            ' branch, so they keep whatever Enabled value they had before.
            Me.SaveToolStripButton.Enabled = True
            Me.ToolStripButton1.Enabled = False
            Me.ToolStripButton3.Enabled = True
            Me.ToolStripButton4.Enabled = True
            Me.PrintToolStripButton.Enabled = True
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
            Me.DataGridView1.ReadOnly = False

            ' Set after the grid-wide ReadOnly = False, so columns 0 and 5 stay locked while the
            ' other columns become editable.
            Me.DataGridView1.Columns(0).ReadOnly = True

            Me.DataGridView1.Columns(5).ReadOnly = True
        End If

    End Sub

#Region " begine code sabt"
    ''' <summary>
    ''' When focus leaves t2 on an editable form, checks whether budje_date already marks this
    ''' budget stage as saved. If it does, it shows an error and calls form_show.
    ''' </summary>
    Private Sub t2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.Leave
        Dim dt As DataTable
        ' Runs only while Save is enabled, that is, in set_sabt's editable state, and only if t4
        ' is disabled.
        If Not Me.SaveToolStripButton.Enabled Then Exit Sub
        If Me.t4.Enabled = False Then
            dt = New DataTable
            ' noe_filde chooses which saved flag to test: "pi_" uses sabt_pishnahadi, "ms_" uses
            ' sabt_mosavab, "p_mt_" uses sabt_motamem_p and "mt_" uses sabt_motamem.
            If noe_filde = "pi_" Then
                ' Only the row count is used; the selected date_pishnahadi value is never read.
                dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_pishnahadi='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' Exit Sub stops after the first matching stage, so at most one message is
                    ' shown.
                    form_show()
                    Exit Sub
                End If
            End If
            If noe_filde = "ms_" Then
                dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_mosavab='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    form_show()
                    Exit Sub
                End If
            End If
            If noe_filde = "p_mt_" Then
                dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem_p='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "متمم بودجه پیشنهادی ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    form_show()
                    Exit Sub
                End If
            End If
            If noe_filde = "mt_" Then
                dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "متمم بودجه مصوب ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    form_show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the form for the code now in t2. It resets sabt_form, runs the three lock checks,
    ''' applies set_sabt, and only then calls set_jammablag and the two grid loaders.
    ''' </summary>
    Private Sub t2_textchang()
        reset_k()
        ' Cleared first so that any one of the three checks below can set it to True. Nothing
        ' later sets it back to False.
        sabt_form = False
        Dim dt As New DataTable


        ' The record key is the fiscal year, the set_data codes and the form's own code_g, code_k,
        ' code_m, code_t and code_t2.
        dt = objDbfunctions.FunQry(" SELECT    *  FROM  budje_pishnahadi_hazineomrani where salmali=" & Trim(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g='" & Me.code_g & "' and code_k='" & Me.code_k & "' and code_m='" & Me.code_m & "'  and code_t='" & Me.code_t & "' and code_t2='" & Me.code_t2 & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ' Column names are built from the prefix. For example, with noe_filde = "ms_" this
            ' reads "ms_salshoro", so one table holds a separate set of fields for each stage.
            Me.t4.Text = Trim(dt.Rows(0).Item(noe_filde & "salshoro").ToString)
            Me.t5.Text = Trim(dt.Rows(0).Item(noe_filde & "salpayan").ToString)
            Me.t6.Text = Trim(dt.Rows(0).Item(noe_filde & "modateejra").ToString)
            Me.t7.Text = Trim(dt.Rows(0).Item(noe_filde & "olaviat").ToString)
            Me.t8.Text = Trim(dt.Rows(0).Item(noe_filde & "address").ToString)

            Me.t9.Text = Trim(dt.Rows(0).Item(noe_filde & "karfarma").ToString)
            ' The raw column values are assigned straight to Checked, so these columns must hold
            ' values that convert to Boolean.
            Me.c1.Checked = dt.Rows(0).Item(noe_filde & "paymani")
            Me.c2.Checked = dt.Rows(0).Item(noe_filde & "amani")
            Me.c3.Checked = dt.Rows(0).Item(noe_filde & "garardadi")
            Me.c4.Checked = dt.Rows(0).Item(noe_filde & "sayer")
            Me.c5.Checked = dt.Rows(0).Item(noe_filde & "moamalati")
            Me.c6.Checked = dt.Rows(0).Item(noe_filde & "tamalok")
            Me.c7.Checked = dt.Rows(0).Item(noe_filde & "ejrayi")
            Me.r1.Checked = dt.Rows(0).Item(noe_filde & "jadid")
            Me.r2.Checked = dt.Rows(0).Item(noe_filde & "nimasakhte")
            Me.r3.Checked = dt.Rows(0).Item(noe_filde & "mostamer")
            ' A record whose own prefixed sabt column is True opens read-only.
            If dt.Rows(0).Item(noe_filde & "sabt") = True Then
                sabt_form = True
            End If
        Else

            ' No record for this key: all inputs are cleared so that values from the previous code
            ' are not kept.
            Me.t4.Text = ""
            Me.t5.Text = ""
            Me.t6.Text = ""
            Me.t7.Text = ""
            Me.t8.Text = ""
            Me.t9.Text = ""
            Me.c1.Checked = False
            Me.c2.Checked = False
            Me.c3.Checked = False
            Me.c4.Checked = False
            Me.c5.Checked = False
            Me.c6.Checked = False
            Me.c7.Checked = False
            Me.r1.Checked = False
            Me.r2.Checked = False
            Me.r3.Checked = False

        End If


        ' Reuses dt for the stage-wide saved flag in budje_date. The filters are the same as in
        ' t2_Leave.
        If noe_filde = "pi_" Then
            dt = objDbfunctions.FunQry("select sabt_pishnahadi from budje_date where sabt_pishnahadi='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        End If
        If noe_filde = "ms_" Then
            dt = objDbfunctions.FunQry("select  sabt_mosavab from budje_date where sabt_mosavab='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        End If
        If noe_filde = "p_mt_" Then
            dt = objDbfunctions.FunQry("select  sabt_motamem from budje_date where sabt_motamem_p='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        End If
        If noe_filde = "mt_" Then
            dt = objDbfunctions.FunQry("select  sabt_motamem from budje_date where sabt_motamem='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        End If
        ' Any matching row means this stage is already saved for the whole unit, so the form is
        ' locked.
        If dt.Rows.Count > 0 Then
            sabt_form = True
        End If
        flag = False
        ' Deletes every FrmFlag row this user holds for this form name plus prefix and this scope.
        ' This releases the code the user held before, so the user holds at most one claim per
        ' form and stage.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & noe_filde & "'  " & " and CodeKarbar =" & set_data.code & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Looks for a claim on the same code by any other user.
        dt = objDbfunctions.FunQry_sys(" select *  from FrmFlag where FrmName='" & Me.Name.Trim & noe_filde & "'  " & " and CodeKarbar <>" & set_data.code & "  and code =" & Val(Me.t2.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Example: user 7 enters code 12 while user 3 holds a FrmFlag row for code 12. A row is
        ' found, so sabt_form and flag become True and the form opens read-only.
        If dt.Rows.Count > 0 Then
            sabt_form = True
            flag = True
        Else
            flag = False
            ' A code of zero or blank is never claimed, so clearing t2 only releases the user's
            ' earlier claim.
            If Val(Me.t2.Text) > 0 Then
                ' Single quotes in t2 are doubled before the text goes into the SQL literal.
                objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & noe_filde & "','" & Me.t2.Text.Trim.Replace("'", "''") & "','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
            End If
        End If

        ' Runs after all three checks, so the final sabt_form decides the control state.
        set_sabt()

        set_jammablag()
        dg_show1()
        dg_show2()
    End Sub

    Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        ' Fires on every keystroke, so each character typed reruns the queries and the FrmFlag
        ' release and claim.
        t2_textchang()
    End Sub


#End Region

#Region "begin code form"
    Private Sub t4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        ' A lone "0" is cleared, with surrounding spaces ignored, so a zero loaded from the table
        ' shows as empty. A value such as "00" is kept.
        If Trim(Me.t4.Text) = "0" Then Me.t4.Clear()
    End Sub

    Private Sub t5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        If Trim(Me.t5.Text) = "0" Then Me.t5.Clear()
    End Sub

    Private Sub t6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        If Trim(Me.t6.Text) = "0" Then Me.t6.Clear()
    End Sub

    Private Sub t7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        If Trim(Me.t7.Text) = "0" Then Me.t7.Clear()
    End Sub

#End Region

End Class
