' Reopens saved deduction-characteristic records and sets which controls on the form are enabled,
' based on what the database stores for the record. Each record is found by the same key:
' TextboxX_chekadAll1, the name in TextBoxX7, the first cell of DataGridView3's current row, and
' the code_a to code_dy fields. edit_khososiat checks that the record still exists and that no
' later payroll exists, asks for confirmation, and clears sabt. It then calls set_sabt_khososiat,
' which sets each control's state from sabt and locks the period fields if later payroll rows
' exist. Both methods reuse the form-level dt field, and both need DataGridView3 to have a current
' row.
Imports DevComponents.DotNetBar

Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

    Private Sub edit_khososiat()
        Dim dtr As DataTable
        ' The edit button is enabled only by set_sabt_khososiat, for a saved record whose year and
        ' month match the latest issue period, so a disabled button ends the edit here.
        If editToolStripButton.Enabled = False Then Return
        ' This read goes into the shared dt field, not dtr. Single quotes in the name are doubled
        ' and the name is sent as an N'' Unicode literal, matching the later update.
        dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_kosorat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_kosorat = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' No matching row means the record was removed after it was loaded, so the form shows an
        ' error, resets and stops.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ".ToString, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_khososiat()
            Return
        End If
        ' The check for later payroll runs only when a validity year has been entered. If the box
        ' is empty, the edit goes straight to the confirmation prompt.
        If TextboxX_chekadAll3.Text.Trim <> "" Then
            dtr = New DataTable
            ' Joins saved monthly-information rows and salary-calculation rows for the same
            ' employee and codes whose period comes after the entered year and month. The month is
            ' Combobox_chekad1.SelectedIndex + 1, so index 5 gives month 6, and the test becomes
            ' sal_jari greater than the year, or sal_jari equal to the year with mah_jari greater
            ' than 6.
            dtr = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='1'  and  ((sal_jari>'" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & (Combobox_chekad1.SelectedIndex + 1).ToString & "'))    and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    union  SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where    ((sal_jari>'" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & (Combobox_chekad1.SelectedIndex + 1).ToString & "'))   and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

            ' Any later row means payroll already depends on this record, so the edit is refused
            ' and focus moves to TextBoxX11.
            If dtr.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بعد از تاریخ اعتبار فوق حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
                Exit Sub
            End If
        End If

        ' Answering No leaves the database unchanged.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Return
        ' Setting sabt to 0 reopens the record. The key is the same as in the read above. FunQry
        ' is called only for its side effect, and its result is discarded.
        objDbfunctions.FunQry("update p_av_kosorat_khososiat set sabt='0' where  code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_kosorat = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' The stored flag now reads 0, so set_sabt_khososiat takes its unsaved branch and enables
        ' the input fields.
        set_sabt_khososiat()
        TextBoxX1.Focus()
        ' If in_Etelate_mahane returns True for this employee, year and month, the period and
        ' amount fields are locked again even though the record is open.
        If MyRecord.in_Etelate_mahane(Val(DataGridView3.CurrentRow.Cells(0).Value.ToString), Val(TextBoxX1.Text), Val(ComboBox1.SelectedIndex + 1), False, "") = True Then
            TextBoxX1.Enabled = False
            TextBoxX11.Enabled = False
            ComboBox1.Enabled = False
            ComboBox7.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Sets control states in one of three branches: saved (sabt true), unsaved, or no stored row.
    ''' Afterwards it adds an extra lock when later monthly or payroll rows use the same name.
    ''' </summary>
    Private Sub set_sabt_khososiat()
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_av_kosorat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_kosorat = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Saved branch: inputs are locked, Save and Delete are disabled, and New is enabled.
            ' The sabt value is compared to True by late binding.
            If dt.Rows(0).Item(0) = True Then
                TextboxX_chekadAll1.Enabled = True
                TextBoxX1.Enabled = False
                TextBoxX11.Enabled = False
                ComboBox1.Enabled = False
                ComboBox7.Enabled = False
                ComboBox8.Enabled = False
                CheckBoxX2.Enabled = False
                CheckBoxX10.Enabled = False
                CheckBoxX3.Enabled = False
                CheckBoxX4.Enabled = False
                CheckBoxX9.Enabled = False
                CheckBoxX11.Enabled = False
                CheckBoxX6.Enabled = False
                ' ButtonX1 is enabled only when ComboBox6 is at index 1, and this rule is the same
                ' in all three branches.
                If ComboBox6.SelectedIndex = 1 Then
                    ButtonX1.Enabled = True
                Else
                    ButtonX1.Enabled = False
                End If
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                ' Reads the latest issue year and month for this deduction name and employee. Edit
                ' is allowed only if the record's year and month match them. For example, latest
                ' 1400/3 against a record of 1400/2 disables Edit. With no row, Edit keeps its
                ' previous state.
                dt = objDbfunctions.FunQry("SELECT  sale_sodor, mahe_sodor  FROM   p_max_salsodore_kosorat where name_kosorat = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If Val(dt.Rows(0).Item(0).ToString) = Val(TextBoxX1.Text) And Val(dt.Rows(0).Item(1).ToString) = Val(ComboBox1.SelectedIndex + 1) Then
                        editToolStripButton.Enabled = True
                    Else
                        editToolStripButton.Enabled = False
                    End If
                End If
                NewToolStripButton.Enabled = True
                TextboxX_chekadAll3.Enabled = False
                Combobox_chekad1.Enabled = False
            Else
                TextboxX_chekadAll3.Enabled = True
                Combobox_chekad1.Enabled = True
                TextboxX_chekadAll1.Enabled = False
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False
                TextBoxX1.Enabled = True
                TextBoxX11.Enabled = True
                ComboBox1.Enabled = True
                ComboBox7.Enabled = True
                ' ComboBox8 is disabled whenever ComboBox6 is at index 2.
                If ComboBox6.SelectedIndex = 2 Then
                    ComboBox8.Enabled = False
                Else
                    ComboBox8.Enabled = True
                End If
                If ComboBox6.SelectedIndex = 1 Then
                    ButtonX1.Enabled = True
                Else
                    ButtonX1.Enabled = False
                End If
                CheckBoxX2.Enabled = True
                CheckBoxX10.Enabled = True
                CheckBoxX3.Enabled = True
                CheckBoxX4.Enabled = True
                CheckBoxX9.Enabled = True
                CheckBoxX11.Enabled = True
                CheckBoxX6.Enabled = True
            End If
        Else
            ' No stored row: same as unsaved, except that Delete is disabled, and New and
            ' TextboxX_chekadAll1 are enabled. GroupBox1 is enabled again here because the lock
            ' below may have disabled it.
            TextboxX_chekadAll3.Enabled = True
            Combobox_chekad1.Enabled = True
            TextboxX_chekadAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBoxX1.Enabled = True
            TextBoxX11.Enabled = True
            ComboBox1.Enabled = True
            ComboBox7.Enabled = True
            If ComboBox6.SelectedIndex = 2 Then
                ComboBox8.Enabled = False
            Else
                ComboBox8.Enabled = True
            End If
            If ComboBox6.SelectedIndex = 1 Then
                ButtonX1.Enabled = True
            Else
                ButtonX1.Enabled = False
            End If
            CheckBoxX2.Enabled = True
            CheckBoxX10.Enabled = True
            CheckBoxX3.Enabled = True
            CheckBoxX4.Enabled = True
            CheckBoxX9.Enabled = True
            CheckBoxX11.Enabled = True
            CheckBoxX6.Enabled = True
            TextBoxX1.Enabled = True
            ComboBox1.Enabled = True
            GroupBox1.Enabled = True
        End If
        Dim dtr As DataTable
        dtr = New DataTable
        ' Looks for later uses of this name after the year in TextBoxX1 and month ComboBox1 + 1.
        ' These are saved monthly rows with positive magdar and noe starting with C, or
        ' salary-calculation rows with positive magdar and noe_amalkar starting with o.
        dtr = objDbfunctions.FunQry("  SELECT  sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where  sabt='1' and  magdar>'0' and (name = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "')  and  ((sal_jari>'" & TextBoxX1.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextBoxX1.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & (ComboBox1.SelectedIndex + 1).ToString & "'))  and noe like 'C%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     union SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where magdar>'0' and  (name_amalkar = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "')   and noe_amalkar like 'o%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and  ((sal_jari>'" & TextBoxX1.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextBoxX1.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & (ComboBox1.SelectedIndex + 1).ToString & "'))      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
        ' The lock applies only when such rows exist and TextBoxX11 is above zero. It disables
        ' Delete in every branch, but leaves CheckBoxX4 and CheckBoxX9 as they were.
        If dtr.Rows.Count > 0 And Val(TextBoxX11.Text.Trim) > 0 Then
            TextBoxX1.Enabled = False
            TextBoxX11.Enabled = False
            GroupBox1.Enabled = False
            ComboBox7.Enabled = False
            ComboBox8.Enabled = False
            deleteToolStripButton.Enabled = False
            CheckBoxX3.Enabled = False
            CheckBoxX10.Enabled = False
            CheckBoxX6.Enabled = False
            CheckBoxX2.Enabled = False
            CheckBoxX11.Enabled = False
            ' Edit off with Save on is the unsaved state, where ButtonX1 is disabled as well.
            If editToolStripButton.Enabled = False And SaveToolStripButton.Enabled = True Then
                ButtonX1.Enabled = False
            End If
        End If
    End Sub



    ''' <summary>
    ''' Mouse clicks and key releases both call dg_select, so both kinds of navigation refresh the
    ''' form the same way.
    ''' </summary>
    Private Sub DataGridView4_CellClick(sender As System.Object, e As DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView4_KeyUp(sender As System.Object, e As KeyEventArgs) Handles DataGridView4.KeyUp
        dg_select()

    End Sub

    ''' <summary>
    ''' Copies DataGridView4's horizontal offset to DataGridView1 so the two grids stay aligned.
    ''' Only this direction is synchronised.
    ''' </summary>
    Private Sub DataGridView4_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles DataGridView4.Scroll
        Me.DataGridView1.HorizontalScrollingOffset = Me.DataGridView4.HorizontalScrollingOffset
    End Sub



End Class
