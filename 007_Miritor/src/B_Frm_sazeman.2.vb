' Manages the scoped list of p_sazeman records on this form. Every query is restricted to the five
' codes held in set_data. The form variables dt, s1 and s2 are shared: reset_sazeman sets s1 and
' s2 before dg_show_sazeman appends them to its filter, and both query methods reuse dt.
Imports Microsoft.Office.Interop

Partial Public Class B_Frm_sazeman
    Inherits System.Windows.Forms.Form

    Friend WithEvents Combobox_fensaro1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents TextboxX_fensaroAll3 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' The next code is the scope's maximum plus one, so a maximum of 41 gives 42. A NULL maximum
    ''' makes Val return 0, which gives 1. A result above 9999, such as 9999 + 1, becomes 0.
    ''' </summary>
    Private Function max_code_sazeman() As Integer
        ' Single quotes are doubled so that each code stays inside its SQL string literal.
        dt = objDbfunctions.FunQry("SELECT max(code_sazeman) as [max] FROM p_sazeman " & _
                                   " where code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & _
                             "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            max_code_sazeman = CInt(Val(dt.Rows(0).Item(0).ToString) + 1)
        Else
            max_code_sazeman = 1
        End If
        If max_code_sazeman > 9999 Then max_code_sazeman = 0
    End Function
    Public Sub dg_show_sazeman()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

            Exit Sub
        End Try
        ' s2 and s1 are appended as extra conditions, so each must be empty or begin with " and ".
        dt = objDbfunctions.FunQry("SELECT code_sazeman,name_sazeman,name_shobe,noe from p_sazeman_show where  " _
            & " code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & _
            "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  " & s2 & s1 & " order by code_sazeman", ClsFunction.DataType.DataTable)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        ' Columns are mapped by index, so the first four grid columns must follow this order.
        DataGridView1.Columns(0).DataPropertyName = "code_sazeman"
        DataGridView1.Columns(1).DataPropertyName = "name_sazeman"
        DataGridView1.Columns(2).DataPropertyName = "name_shobe"
        DataGridView1.Columns(3).DataPropertyName = "noe"
        Try
            ' This throws when the grid has no current row, and that exception is ignored.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub reset_sazeman()
        TextboxX_fensaroAll7.Text = " "
        TextboxX_fensaroAll7.Clear()
        TextBox6.Clear()
        Combobox_fensaro1.Text = "فعال"
        s1 = ""
        ' s2 is set before the reload, so the grid shows only rows with geyre_faal=0.
        s2 = " and geyre_faal=0 " : dg_show_sazeman()
        TextboxX_fensaroAll8.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub


End Class
