' Controls editing of a row in p_av_taahodat_khososiat for the employee selected in DataGridView3,
' scoped by the five set_data codes. edit_khososiat re-reads the row and refuses the edit when
' monthly or payroll records exist after the entered validity period. If the user confirms, it
' clears the row's sabt flag and calls set_sabt_khososiat. set_sabt_khososiat then sets which
' inputs and toolbar buttons are enabled: a set sabt flag means locked, a cleared one means
' editable, and no row means a new entry. Both methods share the form-level dt table and need
' DataGridView3 to have a current row; the DataGridView4 handlers send clicks and key releases to
' dg_select and keep DataGridView1 aligned horizontally.
Imports System
Imports System.Data
Imports DevComponents.DotNetBar.Controls
Imports System.Data.OleDb
Imports System.Drawing
Imports DevComponents.DotNetBar
Imports Fensaro
Imports combobox_chekad
Imports CheckBx
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unlocks the current record for editing. The early exit makes it do nothing whenever
    ''' set_sabt_khososiat has left the edit button disabled.
    ''' </summary>
    Private Sub edit_khososiat()
        If editToolStripButton.Enabled = False Then
            Exit Sub
        End If

        ' Re-reads the row by the key used throughout this file: code_makhfi, name_taahodat, the
        ' employee code from column 0 of the current DataGridView3 row, and the five set_data
        ' codes. Text has its apostrophes doubled and numbers pass through Val, so non-numeric
        ' input becomes 0.
        dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_taahodat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_taahodat = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

        ' An empty result means the row disappeared after it was shown, so the form is reset
        ' instead of updating nothing.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_khososiat()
            Exit Sub
        End If
        ' The later-period check runs only when a validity year is entered; with it blank, the
        ' edit goes straight to confirmation.
        If TextboxX_chekadAll3.Text.Trim <> "" Then
            Dim dt_b As DataTable = New DataTable
            ' Finds registered monthly records or payroll rows dated after the entered year and
            ' month. The month is SelectedIndex + 1, so index 2 with year 1400 matches rows with
            ' sal_jari above 1400, or sal_jari 1400 with mah_jari above 3. The second SELECT only
            ' pads its columns to fit the union, since only the row count is used.
            dt_b = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='1'  and ((sal_jari>'" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & (Combobox_chekad1.SelectedIndex + 1).ToString & "'))    and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    union  SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where    ((sal_jari>'" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & (Combobox_chekad1.SelectedIndex + 1).ToString & "'))   and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt_b.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بعد از تاریخ اعتبار فوق حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
                Exit Sub
            End If
        End If
        ' The user can still back out here, because nothing has been written yet.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Clearing sabt is the whole unlock, and the query result is not read.
        objDbfunctions.FunQry("update p_av_taahodat_khososiat set sabt='0' where  code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_taahodat = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' This must follow the update, because set_sabt_khososiat re-reads sabt to decide which
        ' controls to enable; it now sees the cleared flag and opens the inputs.
        set_sabt_khososiat()
        TextBoxX1.Focus()
        ' After the refresh, the year, period and their combo boxes are locked again when
        ' MyRecord.in_Etelate_mahane returns True for this employee, the year in TextBoxX1 and the
        ' month given by ComboBox1 index + 1.
        If MyRecord.in_Etelate_mahane(CInt(Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)), CInt(Val(TextBoxX1.Text)), CInt(Val(ComboBox1.SelectedIndex + 1)), False, "") = True Then
            TextBoxX1.Enabled = False
            TextBoxX11.Enabled = False
            ComboBox1.Enabled = False
            ComboBox7.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Sets the enabled state of the inputs and toolbar buttons from the stored sabt flag of the
    ''' current row, then adds a further lock when later records exist. It overwrites the shared dt
    ''' field.
    ''' </summary>
    Private Sub set_sabt_khososiat()

        dt = objDbfunctions.FunQry("SELECT sabt FROM p_av_taahodat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_taahodat = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' A True sabt means the record is saved and locked, so only lookup, New and possibly
            ' Edit stay usable.
            If dt.Rows(0)(0) = True Then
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

                ' ButtonX1 follows ComboBox6 in all three branches and is enabled only at index 1.
                If ComboBox6.SelectedIndex = 1 Then
                    ButtonX1.Enabled = True
                Else
                    ButtonX1.Enabled = False
                End If

                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                ' Edit is allowed only on the newest issue: the stored maximum
                ' sale_sodor/mahe_sodor must equal the year in TextBoxX1 and the month from
                ' ComboBox1 index + 1. For example, a maximum of 1401/5 with TextBoxX1 = 1401 and
                ' index 4 enables it. If no maximum row exists, Edit keeps whatever state it
                ' already had.
                dt = objDbfunctions.FunQry("SELECT  sale_sodor, mahe_sodor  FROM   p_max_salsodore_taahodat where name_taahodat = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then
                    If Val(dt.Rows(0)(0).ToString) = Val(TextBoxX1.Text) And Val(dt.Rows(0)(1).ToString) = Val(ComboBox1.SelectedIndex + 1) Then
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
                ' ComboBox6 index 2 keeps ComboBox8 disabled in both editable branches.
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
        End If


        ' Runs after every branch. It looks for registered monthly amounts above zero under this
        ' name with noe starting with t, or matching payroll rows, dated after the record's own
        ' year and month.
        Dim dt_b As DataTable = New DataTable
        dt_b = objDbfunctions.FunQry("  SELECT  sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where  sabt='1' and  magdar>'0' and (name = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "')  and  ((sal_jari>'" & TextBoxX1.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextBoxX1.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & (ComboBox1.SelectedIndex + 1).ToString & "'))  and noe like 't%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     union SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where magdar>'0' and  (name_amalkar = N'" & Trim(TextBoxX7.Text).Replace("'", "''") & "')   and noe_amalkar like 't%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and  ((sal_jari>'" & TextBoxX1.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextBoxX1.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & (ComboBox1.SelectedIndex + 1).ToString & "'))      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
        ' The extra lock needs both a later record and a positive TextBoxX11; with TextBoxX11 zero
        ' or blank, later records change nothing. CheckBoxX4 and CheckBoxX9 keep the state set
        ' above.
        If dt_b.Rows.Count > 0 And Val(TextBoxX11.Text.Trim) > 0 Then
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
            ' ButtonX1 is switched off only in the save-ready state (Save on, Edit off); in the
            ' locked state it keeps the ComboBox6 rule.
            If editToolStripButton.Enabled = False And SaveToolStripButton.Enabled = True Then
                ButtonX1.Enabled = False
            End If
        End If
    End Sub

#Region "taahdd"

    ''' <summary>
    ''' Cell click, click and key release all call dg_select, so keyboard navigation takes the same
    ''' path as mouse selection.
    ''' </summary>
    Private Sub DataGridView4_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        dg_select()
    End Sub
    ''' <summary>
    ''' Copies DataGridView4's horizontal scroll position onto DataGridView1 so their columns stay
    ''' aligned; only this direction is synced here.
    ''' </summary>
    Private Sub DataGridView4_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView4.Scroll
        DataGridView1.HorizontalScrollingOffset = DataGridView4.HorizontalScrollingOffset
    End Sub
    Private Sub DataGridView4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView4.Click
        dg_select()
    End Sub

    Private Sub DataGridView4_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyUp
        dg_select()
    End Sub

#End Region


End Class
