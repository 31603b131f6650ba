Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the groups of this fiscal year and organization in DataGridView1, narrowed by the
    ''' search filter in s1. Columns follow the designer: code, name, inactive, description, budget code.
    ''' </summary>
    Private Sub db_m_show()
        Dim dt As DataTable = objDbfunctions.FunQry("select code_m,name_m,gofl,sharh,code_boje from groh_vabaste where salmali=" & sal & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & s1 & " order by code_m", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_m"
        DataGridView1.Columns(1).DataPropertyName = "name_m"
        DataGridView1.Columns(2).DataPropertyName = "gofl"
        DataGridView1.Columns(3).DataPropertyName = "sharh"
        DataGridView1.Columns(4).DataPropertyName = "code_boje"
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lists the subgroups of group TextBoxX8 for the level of the selected tab in its grid:
    ''' level 1 has code_m1=0, level 2 code_m1>0 and code_m2=0, level 3 code_m2>0 and code_m3=0,
    ''' level 4 code_m3>0, each under the parents already chosen.
    ''' </summary>
    Private Sub db_zirgroh_show()
        Dim grid As DataGridView
        Dim col As String
        Dim w As String
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem3"
                grid = DataGridView3 : col = "code_m1"
                w = " and code_m='" & code_m & "' and code_m1>0 and code_m2=0 "
            Case "TabItem4"
                grid = DataGridView4 : col = "code_m2"
                w = " and code_m='" & code_m & "' and code_m1='" & code_m1 & "' and code_m2>0 and code_m3=0 "
            Case "TabItem5"
                grid = DataGridView5 : col = "code_m3"
                w = " and code_m='" & code_m & "' and code_m1='" & code_m1 & "' and code_m2='" & code_m2 & "' and code_m3>0 "
            Case Else
                grid = DataGridView2 : col = "code_m"
                w = " and code_m1=0 "
        End Select
        Dim dt As DataTable = objDbfunctions.FunQry("select " & col & " as code,name_m,gofl,sharh,code_boje from zirgroh_vabaste where code_groh=" & Val(TextBoxX8.Text) & " and salmali=" & sal & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & w & s1 & " order by " & col, ClsFunction.DataType.DataTable)
        grid.DataSource = Nothing
        grid.AutoGenerateColumns = False
        grid.DataSource = dt
        grid.Columns(0).DataPropertyName = "code"
        grid.Columns(1).DataPropertyName = "name_m"
        grid.Columns(2).DataPropertyName = "gofl"
        grid.Columns(3).DataPropertyName = "sharh"
        grid.Columns(4).DataPropertyName = "code_boje"
        Try
            grid.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' First-tab counterpart of reset2: refreshes the group list and proposes the next free group code.
    ''' </summary>
    Private Sub reset1()
        Try
            TextBoxX3.Clear()
            TextBoxX4.Clear()
            s1 = ""
            TextBoxX14.Clear()
            db_m_show()
            TextBox1.Text = Val(objDbfunctions.FunQry("select max(code_m) as max from groh_vabaste where salmali =" & (sal) & " and code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "'", ClsFunction.DataType.Int16).ToString) + 1
            TextBox2.Clear()
            TextBox3.Clear()
            CheckBoxX1.Checked = False
            TextBox2.Focus()
        Catch ex As Exception
        End Try
    End Sub
End Class
