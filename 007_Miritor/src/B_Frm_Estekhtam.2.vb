' Numbers and lists the p_estekhdam records that belong to the current code_a, code_sh, code_b,
' code_da and code_dy scope, which is held in shared fields. The max_code_estekhdam function gives
' the next number in that scope, dg_show_estekhdam fills the grid from p_estekhdamShow using the
' same scope plus the extra filter in s1, and reset_estekhdam clears the inputs and s1 before
' reloading the grid.
Imports calriro
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class B_Frm_Estekhtam
    Inherits System.Windows.Forms.Form

    Private Function max_code_estekhdam() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_estekhdam) as [max] FROM p_estekhdam " & _
         " where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & _
         "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & _
         " ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ' MAX over an empty scope still returns one NULL row, which Val turns into 0, so the
            ' first number is 1; a largest value of 41 gives 42.
            max_code_estekhdam = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_estekhdam = 1
        End If
        ' Any next number above 999 is returned as 0 instead.
        If max_code_estekhdam > 999 Then
            max_code_estekhdam = 0
        End If
    End Function

    Sub dg_show_estekhdam()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' s1 is added as raw SQL after the scope conditions, so it must be empty or start with "
        ' and ".
        dt = objDbfunctions.FunQry("SELECT * from p_estekhdamShow " & _
                                   " where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & _
                                   "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & s1 & " order by code_estekhdam", ClsFunction.DataType.DataTable)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
  
        ' Designer columns are bound by position here, so reordering grid columns means changing
        ' these lines.
        DataGridView1.Columns(0).DataPropertyName = "code_estekhdam"
        DataGridView1.Columns(1).DataPropertyName = "NoeEstekhdamAsli"
        DataGridView1.Columns(2).DataPropertyName = "noe_estekhdam"
        DataGridView1.Columns(3).DataPropertyName = "chek_darayi"
        DataGridView1.Columns(4).DataPropertyName = "chek_taminejtemai"
        DataGridView1.Columns(5).DataPropertyName = "chek_bimedarmani"
        DataGridView1.Columns(6).DataPropertyName = "chek_bimebazneshastagi"
        DataGridView1.Columns(7).DataPropertyName = "chek_takmili"
        DataGridView1.Columns(8).DataPropertyName = "chek_omr"
        DataGridView1.Columns(9).DataPropertyName = "mabnaye_mohasebe"

        Try
            ' CurrentRow is Nothing when the grid is empty, so the error is ignored.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub reset_estekhdam()
        TabControl1.SelectedTabIndex = 0
        c10.Text = ""

        C11.SelectedIndex = 0

        TextBox1.Text = " "
        TextBox1.Clear()
        TextBox3.Clear()
        ' s1 is cleared before the reload so the grid shows the whole scope.
        s1 = ""

        dg_show_estekhdam()
        c10.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
    
End Class
