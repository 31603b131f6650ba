' Manages the edit state of a per-employee benefit record in p_av_mazaya_khososiat. edit_khososiat
' checks that the record still exists and that no saved monthly data or payroll follows its
' validity period. It then asks for confirmation, clears the record's sabt flag and hands off to
' set_sabt_khososiat, which re-reads the flag and enables or disables the inputs and toolbar
' buttons to match. Every query keys the record by TextboxX_chekadAll1, TextBoxX9, the first cell
' of DataGridView3's current row and the shared fields code_a, code_sh, code_b, code_da and
' code_dy, so CurrentRow must not be Nothing. The grid handlers rerun dg_select on key release and
' keep DataGridView1 scrolled sideways with DataGridView4.
Imports Calriro
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Microsoft.Office.Interop

Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reopens a saved benefit record for editing. The steps run in order (existence check,
    ''' later-period check, confirmation, update), so nothing is written if a check fails or the
    ''' user answers No.
    ''' </summary>
    Private Sub edit_khososiat()

        ' The method does nothing whenever set_sabt_khososiat has left the edit button off,
        ' whatever triggered the call.
        If editToolStripButton.Enabled = False Then Exit Sub

        ' Re-reads the record by its full key. Single quotes in the name are doubled so the N''
        ' literal stays intact, and Val turns non-numeric code text into 0.
        dt = objDbfunctions.FunQry(" SELECT sale_sodor FROM p_av_mazaya_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_mazaya = N'" & Trim(TextBoxX9.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' No row means the record was removed after it was loaded, so the form is reset through
        ' reset_khososiat instead of running an update that matches nothing.
        If dt.Rows.Count < 1 Then

            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_khososiat()
            Exit Sub
        End If

        ' The later-period check is skipped when no validity year is entered, or for the one
        ' benefit name excluded here; both sides of And are always evaluated.
        If TextboxX_chekadAll3.Text.Trim() <> "" And TextBoxX9.Text.Trim() <> "عیدی و پاداش" Then
            Dim dt2 As DataTable = New DataTable()

            ' Looks for saved monthly data or payroll for this employee after the validity period.
            ' For example, year 1401 with Combobox_chekad1 index 2 gives month 3, which matches
            ' rows with sal_jari above 1401, or sal_jari 1401 with mah_jari above 3. The second
            ' SELECT pads to two columns only to satisfy UNION, and only the row count is used.
            dt2 = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='1'  and ((sal_jari>'" & TextboxX_chekadAll3.Text.Trim().Replace("'", "''") & "' )or (sal_jari='" & TextboxX_chekadAll3.Text.Trim().Replace("'", "''") & "' and mah_jari>'" & (Combobox_chekad1.SelectedIndex + 1).ToString() & "'))    and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    union  SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where   ((sal_jari>'" & TextboxX_chekadAll3.Text.Trim().Replace("'", "''") & "' )or (sal_jari='" & TextboxX_chekadAll3.Text.Trim().Replace("'", "''") & "' and mah_jari>'" & (Combobox_chekad1.SelectedIndex + 1).ToString() & "'))   and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

            ' Any later row blocks the edit and moves focus to TextBoxX11.
            If dt2.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بعد از تاریخ اعتبار فوق حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
                Exit Sub
            End If
        End If


        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub


        ' Clearing sabt marks the record as open, and set_sabt_khososiat reads this flag back, so
        ' the update must come before that call.
        objDbfunctions.FunQry(" update p_av_mazaya_khososiat set sabt='0' where  code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_mazaya = N'" & Trim(TextBoxX9.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        set_sabt_khososiat()
        TextBoxX10.Focus()

        ' Passes the employee code, the year in TextBoxX10 and month ComboBox6 index + 1 to
        ' MyRecord.in_Etelate_mahane. When it returns True, the period and amount controls are
        ' locked again even though the record is open.
        If MyRecord.in_Etelate_mahane(CInt(Val(DataGridView3.CurrentRow.Cells(0).Value.ToString())), CInt(Val(TextBoxX10.Text)), CInt(Val(ComboBox6.SelectedIndex + 1)), False, "") = True Then

            TextBoxX10.Enabled = False
            TextBoxX11.Enabled = False
            ComboBox6.Enabled = False
            ComboBox7.Enabled = False

        End If


    End Sub


    ''' <summary>
    ''' Derives the enabled state of the inputs and toolbar buttons from the record's sabt flag.
    ''' True means saved and read-only, False means open for editing, and no row means a new entry.
    ''' The later-period check at the end can then narrow this further.
    ''' </summary>
    Private Sub set_sabt_khososiat()
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_av_mazaya_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_mazaya = N'" & Trim(TextBoxX9.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ' Saved record: inputs are locked, New is enabled, and Save and Delete are off.
            If dt.Rows(0)(0) = True Then
                TextboxX_chekadAll1.Enabled = True
                TextBoxX10.Enabled = False
                TextBoxX11.Enabled = False
                ComboBox6.Enabled = False
                ComboBox7.Enabled = False
                ComboBox8.Enabled = False


                CheckBoxX1.Enabled = False
                CheckBoxX2.Enabled = False
                CheckBoxX3.Enabled = False
                CheckBoxX4.Enabled = False

                CheckBoxX10.Enabled = False
                CheckBoxX6.Enabled = False
                CheckBoxX11.Enabled = False
                CheckBoxX9.Enabled = False
                CheckBoxX12.Enabled = False


                TextboxX_chekadAll3.Enabled = False
                Combobox_chekad1.Enabled = False
                If ComboBox4.SelectedIndex = 1 Then
                    ButtonX1.Enabled = True
                Else
                    ButtonX1.Enabled = False
                End If

                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                ' Reuses dt for the latest issuance year and month of this benefit. Edit is
                ' allowed only when that equals the period shown; for example, sale_sodor 1401 and
                ' mahe_sodor 5 match TextBoxX10 1401 with ComboBox6 index 4. With no row, the Edit
                ' button keeps its previous state.
                dt = objDbfunctions.FunQry("SELECT  sale_sodor, mahe_sodor  FROM   p_max_sal_sodermazaya where name_mazaya = N'" & Trim(TextBoxX9.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If Val(dt.Rows(0)(0).ToString()) = Val(TextBoxX10.Text) And Val(dt.Rows(0)(1).ToString()) = Val(ComboBox6.SelectedIndex + 1) Then
                        editToolStripButton.Enabled = True
                    Else
                        editToolStripButton.Enabled = False
                    End If
                End If
                NewToolStripButton.Enabled = True
            Else
                ' Open record: the key field TextboxX_chekadAll1 is locked so the key used by the
                ' queries cannot change. Save and Delete are enabled, and Edit and New are off.
                TextboxX_chekadAll1.Enabled = False
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False
                TextBoxX10.Enabled = True
                TextBoxX11.Enabled = True
                ComboBox6.Enabled = True
                ComboBox7.Enabled = True
                ComboBox8.Enabled = True
                ' In the open and new states, ButtonX1 follows ComboBox4 index 1 and CheckBoxX3
                ' follows ComboBox4 index 0.
                If ComboBox4.SelectedIndex = 1 Then
                    ButtonX1.Enabled = True
                Else
                    ButtonX1.Enabled = False
                End If

                CheckBoxX1.Enabled = True
                CheckBoxX2.Enabled = True
                If ComboBox4.SelectedIndex = 0 Then
                    CheckBoxX3.Enabled = True
                Else
                    CheckBoxX3.Enabled = False
                End If
                CheckBoxX4.Enabled = True

                CheckBoxX10.Enabled = True
                CheckBoxX6.Enabled = True
                CheckBoxX11.Enabled = True
                CheckBoxX9.Enabled = True
                CheckBoxX12.Enabled = True

                TextboxX_chekadAll3.Enabled = True
                Combobox_chekad1.Enabled = True
            End If
        Else


            ' No row: a new entry. Everything is editable and Save and New are on, while Delete
            ' and Edit are off because there is no stored record to remove or reopen.
            TextboxX_chekadAll3.Enabled = True
            Combobox_chekad1.Enabled = True
            TextboxX_chekadAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBoxX10.Enabled = True
            TextBoxX11.Enabled = True
            ComboBox6.Enabled = True
            ComboBox7.Enabled = True
            ComboBox8.Enabled = True
            If ComboBox4.SelectedIndex = 1 Then
                ButtonX1.Enabled = True
            Else
                ButtonX1.Enabled = False

            End If

            CheckBoxX1.Enabled = True
            CheckBoxX2.Enabled = True
            If ComboBox4.SelectedIndex = 0 Then
                CheckBoxX3.Enabled = True
            Else
                CheckBoxX3.Enabled = False
            End If

            CheckBoxX4.Enabled = True


            CheckBoxX10.Enabled = True
            CheckBoxX6.Enabled = True
            CheckBoxX11.Enabled = True
            CheckBoxX9.Enabled = True
            CheckBoxX12.Enabled = True

        End If
        ' For this TextBox2.Tag value, the check boxes are disabled regardless of what the
        ' branches above decided.
        If Trim(TextBox2.Tag) = "کارکرد موثر" Then

            CheckBoxX1.Enabled = False
            CheckBoxX2.Enabled = False
            CheckBoxX3.Enabled = False
            CheckBoxX4.Enabled = False

            CheckBoxX10.Enabled = False
            CheckBoxX6.Enabled = False
            CheckBoxX11.Enabled = False
            CheckBoxX9.Enabled = False
            CheckBoxX12.Enabled = False

        End If

        Dim dt2 As DataTable = New DataTable()

        ' The same later-period test as in edit_khososiat, limited to rows of this benefit name
        ' with positive magdar and a noe starting with M, after the period in TextBoxX10 and
        ' ComboBox6.
        dt2 = objDbfunctions.FunQry("  SELECT  sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where  sabt='1' and  magdar>'0' and (name = N'" & Trim(TextBoxX9.Text).Replace("'", "''") & "')  and  ((sal_jari>'" & TextBoxX10.Text.Trim().Replace("'", "''") & "' )or (sal_jari='" & TextBoxX10.Text.Trim().Replace("'", "''") & "' and mah_jari>'" & (ComboBox6.SelectedIndex + 1).ToString() & "'))  and noe like 'M%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     union SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where magdar>'0' and  (name_amalkar = N'" & Trim(TextBoxX9.Text).Replace("'", "''") & "')   and noe_amalkar like 'M%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "'  and  ((sal_jari>'" & TextBoxX10.Text.Trim().Replace("'", "''") & "' )or (sal_jari='" & TextBoxX10.Text.Trim().Replace("'", "''") & "' and mah_jari>'" & (ComboBox6.SelectedIndex + 1).ToString() & "'))      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)

        ' Locks the period, amount, delete and most check boxes only when later data exists and
        ' the amount is positive; CheckBoxX4 keeps the state set above.
        If dt2.Rows.Count > 0 And Val(TextBoxX11.Text.Trim()) > 0 Then


            TextBoxX10.Enabled = False
            TextBoxX11.Enabled = False
            ComboBox6.Enabled = False
            ComboBox7.Enabled = False
            ComboBox8.Enabled = False
            deleteToolStripButton.Enabled = False
            CheckBoxX12.Enabled = False
            CheckBoxX9.Enabled = False
            CheckBoxX2.Enabled = False
            CheckBoxX1.Enabled = False

            CheckBoxX11.Enabled = False
            CheckBoxX6.Enabled = False
            CheckBoxX10.Enabled = False
            CheckBoxX3.Enabled = False
            ' ButtonX1 is turned off here only in the open or new state (Save on, Edit off); a
            ' saved record keeps its earlier setting.
            If editToolStripButton.Enabled = False And SaveToolStripButton.Enabled = True Then ButtonX1.Enabled = False

        End If

    End Sub
    Private Sub DataGridView4_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView4.KeyUp
        ' Reruns dg_select after each key release in DataGridView4.
        dg_select()
    End Sub
    Private Sub DataGridView4_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView4.Scroll
        ' Copies DataGridView4's horizontal offset to DataGridView1 so both grids scroll sideways
        ' together; vertical scrolling is not synced.
        DataGridView1.HorizontalScrollingOffset = DataGridView4.HorizontalScrollingOffset
    End Sub

End Class
