' Loads and refreshes a grid of settings rows for the name in TextBoxX9 and the employment row
' selected in DataGridView3. sabt_jozi_2 asks for confirmation while saving is enabled and
' requires a selected row in DataGridView3. It then switches to TabItem4 and calls
' reset_khososiat, which shows the toolbar buttons, empties the input box and calls
' dg_show_khososiat to rebind DataGridView4.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Fensaro.GridCell_fensaro
Partial Public Class D_Frm_Av_Eydi
    Inherits System.Windows.Forms.Form

#Region "khososiat eydi ha"
    Private Sub dg_show_khososiat()
        Try
            DataGridView4.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' The old binding is already removed, so a blank TextBoxX9 or TextboxX_fensaroAll2 leaves
        ' the grid empty.
        If Trim(TextBoxX9.Text) = "" Or Trim(TextboxX_fensaroAll2.Text) = "" Then Exit Sub
        ' Single quotes in the name are doubled so it stays one SQL string literal, and the
        ' employment code is the Val of the first cell of DataGridView3's current row.
        dt = objDbfunctions.FunQry("SELECT sale_sodor, mahe_sodor, sale_ejra, rooze_sal,min_eydi, max_eydi, mahe_ejra,geyre_faal, mabnaye_mohasebe,maliat, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal, estegrar ,code_makhfi " & _
      "from p_av_Eydi_khososiat where name_Eydi=N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' order by sale_sodor , mahe_sodor ", ClsFunction.DataType.DataTable)

        ' Designer columns are bound by index, so only the listed fields appear and the column
        ' order must match the designer.
        DataGridView4.AutoGenerateColumns = False
        DataGridView4.DataSource = dt
        DataGridView4.Columns(0).DataPropertyName = "sale_sodor"
        DataGridView4.Columns(2).DataPropertyName = "sale_ejra"
        DataGridView4.Columns(4).DataPropertyName = "mabnaye_mohasebe"
        DataGridView4.Columns(5).DataPropertyName = "rooze_sal"
        DataGridView4.Columns(6).DataPropertyName = "min_eydi"
        DataGridView4.Columns(7).DataPropertyName = "max_eydi"
        DataGridView4.Columns(8).DataPropertyName = "geyre_faal"
        DataGridView4.Columns(9).DataPropertyName = "maliat"
        DataGridView4.Columns(10).DataPropertyName = "anbashtgar"
        DataGridView4.Columns(11).DataPropertyName = "estegrar"
        DataGridView4.Columns(12).DataPropertyName = "moavage_sale_jari"
        DataGridView4.Columns(13).DataPropertyName = "moavage_na_pazir"
        DataGridView4.Columns(14).DataPropertyName = "entegal"
        DataGridView4.Columns(15).DataPropertyName = "code_makhfi"

        ' Columns 1 and 3 stay unbound and get month names here. Items 1 and 6 of the SELECT are
        ' mahe_sodor and mahe_ejra, so a stored value "3" becomes Val 3 and then set_name_mah(3).
        ' Grid row f is read against dt row f.
        For f As Integer = 0 To DataGridView4.Rows.Count - 1
            DataGridView4.Rows(f).Cells(1).Value = Trim(DateFunction.set_name_mah(Val(dt.Rows(f)(1).ToString())).ToString())
            DataGridView4.Rows(f).Cells(3).Value = Trim(DateFunction.set_name_mah(Val(dt.Rows(f)(6).ToString())).ToString())
        Next
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sabt_jozi_2()
        ' Save is disabled and Edit enabled afterwards, so a repeated call skips this prompt, and
        ' answering No stops everything.
        If SaveToolStripButton.Enabled = True Then
            Try
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                DataGridView3.CurrentRow.Selected = True
            Catch ex As Exception
            End Try
            editToolStripButton.Enabled = True
            SaveToolStripButton.Enabled = False
        End If
        ' Without a selected employment row, TextBoxX4 is cleared and focus returns to
        ' DataGridView3.
        If DataGridView3.SelectedRows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBoxX4.Clear()
            Me.ActiveControl = DataGridView3
            Exit Sub
        End If
        ' allow_tabChenge is true only for the duration of this tab switch.
        allow_tabChenge = True
        TabControl2.SelectedTab = TabItem4
        allow_tabChenge = False
        reset_khososiat()
    End Sub

    Private Sub reset_khososiat()
        NewToolStripButton.Visible = True
        SaveToolStripButton.Visible = True
        editToolStripButton.Visible = True
        deleteToolStripButton.Visible = True

        TextboxX_fensaroAll1.Text = " "
        TextboxX_fensaroAll1.Clear()
        ' The grid is reloaded after the input box is emptied.
        Me.dg_show_khososiat()
        TextBoxX10.Focus()
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
