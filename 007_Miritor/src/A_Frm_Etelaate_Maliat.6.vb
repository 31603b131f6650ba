' Loads this form's tax-table grid for the record whose five codes sit in set_data, narrowed by
' the extra clause in s1 and sorted by tarikh_ejra. The reset method clears the inputs, empties s1
' and reloads the grid unfiltered.
Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    Private Sub dg_show_Jadvale_maliati()
        Try
            ' If unbinding the grid throws, the method returns without querying.
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Each code has its single quotes doubled, but s1 is appended as is, so it must be empty
        ' or begin with its own " and".
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra,name_jadval,name_gorohe_maliati,code_makhfi,tarikh_sodor from p_jadvale_maliati_show " & _
            " where code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  " & _
            s1 & " order by tarikh_ejra", ClsFunction.DataType.DataTable)
        ' Columns are bound by index, so the grid needs at least five predefined columns.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dt
        DataGridView2.Columns(0).DataPropertyName = "tarikh_sodor"
        DataGridView2.Columns(1).DataPropertyName = "tarikh_ejra"
        DataGridView2.Columns(2).DataPropertyName = "name_jadval"
        DataGridView2.Columns(3).DataPropertyName = "name_gorohe_maliati"
        DataGridView2.Columns(4).DataPropertyName = "code_makhfi"
        Try
            ' When the result is empty, CurrentRow is Nothing, and the exception is swallowed.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    Public Sub reset_jadvale_maliati()
        TextboxX_chekadAll3.Text = " "
        TextboxX_chekadAll3.Clear()
        TextBoxX27.Clear()
        TextBoxX25.Clear()
        TextBoxX20.Clear()
        TextboxX_chekadAll4.Clear()
        TextboxX_chekadAll27.Text = " "
        ' Clearing s1 before the reload drops any earlier extra filter.
        s1 = ""
        dg_show_Jadvale_maliati()
        TextboxX_chekadAll27.Focus()
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

End Class
