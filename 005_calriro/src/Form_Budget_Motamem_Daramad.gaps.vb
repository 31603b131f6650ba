Option Compare Text
' sabt, whose body was missing, after sabt on Form_Budget_Mosavab_Daramad1.
Partial Public Class Form_Budget_Motamem_Daramad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers the stage, as sabt on Form_Budget_Mosavab_Daramad1: checks the date, commits the
    ''' pending grid edit, asks, then sets date_motamem and sabt_daramad_motamem on the unit's budje_date row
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
        SetBudjeDate(" update budje_date set date_motamem=@tarikh, sabt_daramad_motamem=@flag where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ", 1)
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

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
End Class
