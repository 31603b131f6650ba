' A form's code-behind that wires keyboard and sort behaviour for its grids and combo boxes and
' loads rows of p_av_mazaya_khososiat into DataGridView4. The rows are filtered by the name in
' TextBoxX9, the first cell of DataGridView3's current row and the form's code_a to code_dy
' values. max_code_makhfi_khososiat uses that same filter, so the code it returns is counted
' within the set the grid shows. sabt_jozi_2 may ask for confirmation, insists on a selected
' DataGridView3 row, switches to TabItem4, and then calls reset_khososiat, which refills ComboBox8
' and reloads the grid.
Imports System.Data.OleDb
Imports Fensaro
Imports TextboxX_fensaroAll
Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After a sort the grid reselects its current row, so this undoes that selection and blanks
    ''' TextboxX_fensaroAll2. Until a row is chosen again, dg_show_khososiat will stop at its blank
    ''' check.
    ''' </summary>
    Private Sub DataGridView3_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView3.Sorted
        Try
            ' CurrentRow is Nothing when the grid has no rows; the empty Catch absorbs the
            ' resulting exception.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_fensaroAll2.Text = ""
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ComboBox3_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.DropDown
        TextBox3.Clear()
    End Sub

    ''' <summary>
    ''' The first Enter only closes an open list. Enter on a closed list moves focus to
    ''' DataGridView2 and selects its first cell and row.
    ''' </summary>
    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ComboBox3.DroppedDown Then
                ComboBox3.DroppedDown = False
            Else
                Try
                    DataGridView2.CurrentCell = Nothing
                Catch r As Exception

                End Try

                Me.ActiveControl = DataGridView2
                Try
                    ' On an empty DataGridView2, Rows(0) throws; the Catch leaves focus on the
                    ' grid with nothing selected.
                    DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                    DataGridView2.Rows(0).Selected = True
                Catch Exception As Exception

                End Try

            End If
        End If

        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If

    End Sub


    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        ' Every typed character becomes ChrW(0), so the combo's text changes only through the list
        ' or arrow keys.
        e.KeyChar = ChrW(0)
    End Sub


    ''' <summary>
    ''' This returns one more than the largest code_makhfi under the grid's filter, for example 8
    ''' when the largest is 7. There is no Try, so a DataGridView3 without a current row throws out
    ''' of this function.
    ''' </summary>
    Private Function max_code_makhfi_khososiat() As Integer
        ' Single quotes in the name are doubled to keep the SQL literal intact. Val reads only the
        ' leading number of the cell, so "12a" gives 12.
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_mazaya_khososiat where name_mazaya = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code_makhfi_khososiat = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_makhfi_khososiat = 1
        End If

        ' A result above 999999999 is returned as 0 instead.
        If max_code_makhfi_khososiat > (999999999) Then
            max_code_makhfi_khososiat = 0
        End If
    End Function

    Private Sub dg_show_khososiat()
        Dim i As Integer
        Try
            ' If unbinding fails, the method stops and the grid keeps its old rows.
            DataGridView4.DataSource = Nothing
        Catch ex2 As Exception
            Exit Sub
        End Try


        ' When either text is blank, the grid is left unbound and empty.
        If Trim(TextBoxX9.Text) = "" Or Trim(TextboxX_fensaroAll2.Text) = "" Then
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, bime, maliat, bazneshastegi, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal, estegrar ,code_makhfi,geyre_faal from p_av_mazaya_khososiat where name_mazaya=N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by sale_sodor , mahe_sodor  ", ClsFunction.DataType.DataTable)

        ' With AutoGenerateColumns off, the designer columns stay in place. Columns 1 and 3 are
        ' left unbound so the loop can fill them.
        DataGridView4.AutoGenerateColumns = False
        DataGridView4.DataSource = dt
        DataGridView4.Columns(0).DataPropertyName = "sale_sodor"
        DataGridView4.Columns(2).DataPropertyName = "sale_ejra"
        DataGridView4.Columns(4).DataPropertyName = "mabnaye_mohasebe"
        DataGridView4.Columns(5).DataPropertyName = "geyre_faal"
        DataGridView4.Columns(6).DataPropertyName = "bime"
        DataGridView4.Columns(7).DataPropertyName = "maliat"
        DataGridView4.Columns(8).DataPropertyName = "bazneshastegi"
        DataGridView4.Columns(9).DataPropertyName = "anbashtgar"
        DataGridView4.Columns(10).DataPropertyName = "moavage_sale_jari"
        DataGridView4.Columns(11).DataPropertyName = "moavage_na_pazir"
        DataGridView4.Columns(12).DataPropertyName = "entegal"
        DataGridView4.Columns(14).DataPropertyName = "estegrar"
        DataGridView4.Columns(13).DataPropertyName = "code_makhfi"
        DataGridView4.Columns(15).DataPropertyName = "mahe_sodor"


        ' Grid row i is read against table row i, which relies on the grid still being in the
        ' query's sale_sodor, mahe_sodor order. For example, "07" passes through Val and CStr as
        ' "7" before set_name_mah.
        For i = 0 To DataGridView4.Rows.Count - 1
            DataGridView4.Rows(i).Cells(1).Value = Trim(DateFunction.set_name_mah(CStr(Val(dt.Rows(i).Item(1).ToString))).ToString)
            DataGridView4.Rows(i).Cells(3).Value = Trim(DateFunction.set_name_mah(CStr(Val(dt.Rows(i).Item(3).ToString))).ToString)
        Next
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch Exception As Exception

        End Try
    End Sub

    Private Sub sabt_jozi_2()
        ' The prompt appears only while Save is enabled, and No abandons the whole method. Yes
        ' switches the toolbar to Edit enabled and Save disabled.
        If SaveToolStripButton.Enabled = True Then
            Try
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                ' Selecting the current row in full-row mode lets SelectedRows.Count below reflect
                ' it.
                DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                DataGridView3.CurrentRow.Selected = True
            Catch Exception As Exception
            End Try
            editToolStripButton.Enabled = True
            SaveToolStripButton.Enabled = False
        End If

        If DataGridView3.SelectedRows.Count = 0 Then

            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Clear()
            Me.ActiveControl = DataGridView3
        Else

            ' The flag is true only for this one programmatic tab assignment.
            allow_tabChenge = True
            TabControl2.SelectedTab = TabItem4
            allow_tabChenge = False

            reset_khososiat()

        End If
    End Sub

    Private Sub reset_khososiat()
        ' ComboBox8 is refilled only for index 0 or 1; any other index leaves its existing items
        ' in place.
        If ComboBox4.SelectedIndex = 0 Then
            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("بطور ثابت")
            ComboBox8.Items.Add("بر اساس کارکرد موثر")
            ComboBox8.Items.Add("بر اساس 30 روز")
        End If
        If ComboBox4.SelectedIndex = 1 Then
            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("برمبنای روز")
            ComboBox8.Items.Add("بر مبنای ساعت")
            ComboBox8.Items.Add("هیچکدام")
        End If
        NewToolStripButton.Visible = True
        SaveToolStripButton.Visible = True
        editToolStripButton.Visible = True
        deleteToolStripButton.Visible = True
        TextboxX_fensaroAll1.Text = " "
        TextboxX_fensaroAll1.Clear()

        ' The reload uses the same filter as max_code_makhfi_khososiat.
        dg_show_khososiat()
        TextBoxX10.Focus()
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch
        End Try
    End Sub
End Class
