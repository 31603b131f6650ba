Option Compare Text
' sabt, edite and delete, whose bodies were missing, after their twins on Form_Budget_Motamem_Daramad.
Partial Public Class Form_Budget_Motamem_Daramad_p
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers the stage, as sabt on Form_Budget_Mosavab_Daramad1: checks the date, commits the
    ''' pending grid edit, asks, then sets date_motamem_p and sabt_daramad_motamem_p on the unit's budje_date row
    ''' and locks the form.
    ''' </summary>
    Private Sub sabt()
        If SaveToolStripButton.Enabled = False Then Return
        If IsDate(shamsi_to_miliadi.tabdil(TextBoxX20.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        Try
            DataGridView1.EndEdit()
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        SetBudjeDate(" update budje_date set date_motamem_p=@tarikh, sabt_daramad_motamem_p=@flag where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ", 1)
        sabt_form = True
        SaveToolStripButton.Enabled = False
        ToolStripButton1.Enabled = True
        ToolStripButton3.Enabled = False
        PrintToolStripButton.Enabled = True
        TextBoxX20.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs one update of the unit's budje_date row with the date box and the given flag.
    ''' </summary>
    Private Sub SetBudjeDate(ByVal sql As String, ByVal flagValue As Integer)
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@tarikh", Trim(TextBoxX20.Text))
        cmd.Parameters.AddWithValue("@flag", flagValue)
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Reopens the stage, as edite on Form_Budget_Motamem_Daramad: refused once the pre-supplement
    ''' budget (sabt_motamem_p) is registered or another user holds the form.
    ''' </summary>
    Private Sub edite()
        If ToolStripButton1.Enabled = False Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand("select date_pishnahadi from budje_date where sabt_motamem_p='1' and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        Dim dts As New DataTable
        Call New SqlClient.SqlDataAdapter(cmd).Fill(dts)
        If dts.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "متمم بودجه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If flag = True Then
            dts = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " & Trim(dts.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        SetBudjeDate(" update budje_date set sabt_daramad_motamem_p=@flag where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ", 0)
        sabt_form = False
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & "','0','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
    End Sub

    ''' <summary>
    ''' Reloads the pre-supplement amounts from the approved budget (mab_boje_m, sahm_jari_m) for
    ''' this unit and year, then refreshes the grid and totals.
    ''' </summary>
    Private Sub delete()
        If ToolStripButton3.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق بارگذاری شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand(" update budje_pishnahadi_daramad set mab_boje_motamem_p=mab_boje_m, sahm_jarie_motamem_p=sahm_jari_m where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.ExecuteNonQuery()
        dg_show()
        set_jammablag()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        edite()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        delete()
    End Sub
End Class
