' Keeps the dated property rows of one employer commitment for one employment type in
' p_av_taahodat_khososiat, with every query narrowed by the five code_* values. sabt_jozi_2
' confirms the commitment, switches to the property tab and calls reset_khososiat, which empties
' the property code box and reloads DataGridView4 through dg_show_khososiat. ButtonX1_Click calls
' sabte_farii, which inserts a row only while that code box reads zero and is enabled, then writes
' the new code back so later clicks reuse that row. The code comes from max_code_makhfi_khososiat
' and is passed to D_Frm_Av_mazaya_Mohasebat, where the calculation method is set.
Imports System.Data.SqlClient
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False to stop the caller when the monthly check or the insert fails, and True
    ''' otherwise, including when no insert was needed.
    ''' </summary>
    Private Function sabte_farii() As Boolean

        ' In save mode, a True result from MyRecord.in_Etelate_mahane stops the save before
        ' anything is inserted. It is given the employment type, the issue year and the issue
        ' month.
        If SaveToolStripButton.Enabled = True Then

            If MyRecord.in_Etelate_mahane(Val(DataGridView3.CurrentRow.Cells.Item(0).Value.ToString), Val(TextBoxX1.Text), Val(ComboBox1.SelectedIndex + 1), True, "") = True Then
                Return False
            End If
        End If
        Dim cmd As SqlCommand
        Dim tedad_satr As Integer

        ' A blank box gives Val 0, the same as "0", so a fresh pass inserts. Once a code is
        ' written back, or ButtonX1_Click disables the box, the insert is skipped and the existing
        ' row is kept.
        If Val(TextboxX_chekadAll1.Text) = 0 And TextboxX_chekadAll1.Enabled = True Then
            cmd = New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            cmd.CommandText = "insert into p_av_taahodat_khososiat(name_taahodat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, " & _
                                " estegrar, sabt, geyre_faal,sal_etabar,mah_etabar,moavage_sale_jari, moavage_na_pazir , " & _
                                " code_a, code_sh, code_b, code_da, code_dy)" _
                                + "values(@name_taahodat, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @maliat, @anbashtgar, @entegal, " _
                                + " @estegrar, @sabt, @geyre_faal,@sal_etabar,@mah_etabar, @moavage_sale_jari, @moavage_na_pazir ,  " & _
                                "@code_a, @code_sh, @code_b, @code_da, @code_dy)"

            ' The code is taken before the insert runs and is written back to the box only after
            ' ExecuteNonQuery succeeds.
            tedad_satr = max_code_makhfi_khososiat()
            cmd.Parameters.AddWithValue("@code_makhfi", tedad_satr)
            cmd.Parameters.AddWithValue("@name_taahodat", Trim(Me.TextBoxX7.Text))
            cmd.Parameters.AddWithValue("@code_estekhdam", Val(Me.DataGridView3.CurrentRow.Cells.Item(0).Value.ToString))


            cmd.Parameters.AddWithValue("@sale_sodor", Trim(Me.TextBoxX1.Text))
            ' Months are stored as the zero-based combo index plus one. Index 0 gives 1, and a
            ' combo with no selection (index -1) gives 0.
            cmd.Parameters.AddWithValue("@mahe_sodor", Val(Me.ComboBox1.SelectedIndex + 1))

            cmd.Parameters.AddWithValue("@sale_ejra", Trim(Me.TextBoxX11.Text))
            cmd.Parameters.AddWithValue("@mahe_ejra", Val(Me.ComboBox7.SelectedIndex + 1))

            cmd.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(Me.ComboBox8.Text))
            cmd.Parameters.AddWithValue("@maliat", Me.CheckBoxX9.Checked)
            cmd.Parameters.AddWithValue("@estegrar", Me.CheckBoxX3.Checked)
            cmd.Parameters.AddWithValue("@entegal", Me.CheckBoxX10.Checked)
            cmd.Parameters.AddWithValue("@anbashtgar", Me.CheckBoxX2.Checked)
            cmd.Parameters.AddWithValue("@geyre_faal", Me.CheckBoxX4.Checked)
            ' Every new row starts with sabt set to 0.
            cmd.Parameters.AddWithValue("@sabt", 0)
            cmd.Parameters.AddWithValue("@sal_etabar", Val(Me.TextboxX_chekadAll3.Text))
            ' A validity month is stored only when one is picked; otherwise 0 is stored.
            If Me.Combobox_chekad1.SelectedItem <> Nothing Then
                cmd.Parameters.AddWithValue("@mah_etabar", Val(Me.Combobox_chekad1.SelectedIndex) + 1)
            Else
                cmd.Parameters.AddWithValue("@mah_etabar", 0)
            End If

            cmd.Parameters.AddWithValue("@moavage_sale_jari", Me.CheckBoxX11.Checked)
            cmd.Parameters.AddWithValue("@moavage_na_pazir", Me.CheckBoxX6.Checked)


            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)

            Try
                cmd.ExecuteNonQuery()
                ' With the new code in the box, the next call skips the insert, and ButtonX1_Click
                ' hands this code on as code_khososiat.
                TextboxX_chekadAll1.Text = tedad_satr
            Catch ex As SqlClient.SqlException
                ' These match SQL Server's message text for the two foreign keys, so any change to
                ' the constraint names stops these messages from showing. Any other SqlException
                ' shows its own message and returns False.
                If 0 <> InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_taahodat_khososiat_p_av_moarefi_taahodat'. The conflict occurred in database 'Chekad', table 'p_av_moarefi_taahodat', column 'name_taahodat'.") Then
                    Pmsgbox.ShowMessage(1, "تعهدات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return False
                End If
                If 0 <> InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_taahodat_khososiat_p_estekhdam'. The conflict occurred in database 'Chekad', table 'p_estekhdam', column 'code_estekhdam'.") Then
                    Pmsgbox.ShowMessage(1, "نوع استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return False
                End If
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return False
            End Try

            End If
        Return True

    End Function
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' An account code must be entered unless Ch1 is checked.
        If Trim(Me.TextBoxX3.Text) = "" And Me.Ch1.Checked = False Then
            Pmsgbox.ShowMessage(1, "کد حساب انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The dialog opens only after the property row exists or the save check passes.
        If sabte_farii() = False Then Exit Sub
        ' These values tell the calculation form which commitment, employment type and property
        ' row it works on.
        D_Frm_Av_mazaya_Mohasebat.frm_name = "taahodat"
        D_Frm_Av_mazaya_Mohasebat.code_estakhdam = Val(Me.DataGridView3.CurrentRow.Cells.Item(0).Value.ToString)
        D_Frm_Av_mazaya_Mohasebat.code_khososiat = Val(TextboxX_chekadAll1.Text)
        D_Frm_Av_mazaya_Mohasebat.TextboxX_chekadAll2.Text = Trim(TextboxX_chekadAll2.Text)
        D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "تعهدات"
        D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                 روش محاسبه تعهدات کارفرما"

        D_Frm_Av_mazaya_Mohasebat.TextBoxX16.Text = Trim(Me.TextBoxX7.Text)

        D_Frm_Av_mazaya_Mohasebat.ShowDialog()

        ' On "reset_shavad" the code box is emptied and the grid is reloaded, so the next click
        ' inserts a fresh row.
        If D_Frm_Av_mazaya_Mohasebat.result = "reset_shavad" Then
            D_Frm_Av_mazaya_Mohasebat.Dispose()
            reset_khososiat()

            Exit Sub
        End If
        D_Frm_Av_mazaya_Mohasebat.Dispose()

        ' In save mode, focus goes back to the toolbar's save button so the header can be saved
        ' next.
        If Me.SaveToolStripButton.Enabled = True Then
            Me.ActiveControl = Me.BindingNavigator1
            SaveToolStripButton.Select()
        End If


        ' Disabling the code box makes later clicks in this pass reuse the saved row instead of
        ' inserting another.
        If Me.TextBoxX1.Enabled = True Then
            Me.TextboxX_chekadAll1.Enabled = False
        End If

    End Sub
    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        ' Both tests are needed because Val reads a leading number. For example, "12abc" gives Val
        ' 12 but fails IsNumeric, so it is cleared, and "0" fails the first test.
        If Val(Me.TextBoxX9.Text) <> 0 And IsNumeric(Trim(Me.TextBoxX9.Text)) = True Then
            dt = objDbfunctions.FunQry("SELECT name_sazeman from p_sazeman where code_sazeman = '" & Val(Me.TextBoxX9.Text) & "' and geyre_faal ='0' " & _
                                       "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' Only active organisations (geyre_faal 0) in the current code_* scope fill the name
            ' box; any other code leaves it empty.
            If dt.Rows.Count > 0 Then
                Me.TextBoxX10.Text = Trim(dt.Rows(0)(0).ToString)
            Else
                Me.TextBoxX10.Clear()
            End If
        Else
            ' Clearing TextBoxX9 raises this handler again, and with empty text it takes this same
            ' branch.
            Me.TextBoxX9.Clear()
            Me.TextBoxX10.Clear()
        End If
    End Sub
    Private Function max_code_makhfi_khososiat() As Integer
        ' Codes are numbered separately for each commitment name and employment type pair, so each
        ' new pair starts at 1.
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_taahodat_khososiat where name_taahodat = N'" & Replace(Trim(Me.TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(Me.DataGridView3.CurrentRow.Cells.Item(0).Value.ToString) & "'" & _
                                   "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim new_code_makhfi As Integer

        ' MAX returns a single row even when nothing matches; its NULL reads as "" and Val gives
        ' 0, so the first code is 1. A maximum of 7 gives 8.
        If dt.Rows.Count > 0 Then
            new_code_makhfi = Val(dt.Rows(0)(0).ToString) + 1
        Else
            new_code_makhfi = 1
        End If

        ' Once the count passes 999999999, the code comes back as 0.
        If new_code_makhfi > 999999999 Then
            new_code_makhfi = 0
        End If
        Return new_code_makhfi
    End Function

    Private Sub dg_show_khososiat()
        ' If the grid cannot be unbound, it is left as it is and nothing is reloaded.
        Try
            DataGridView4.DataSource = Nothing
        Catch x As Exception
            Exit Sub
        End Try
        ' Without a commitment name and the second code box, the grid stays empty.
        If Trim(Me.TextBoxX7.Text) = "" Or Trim(Me.TextboxX_chekadAll2.Text) = "" Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT  sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, geyre_faal, maliat, anbashtgar, estegrar, entegal,code_makhfi, moavage_sale_jari, moavage_na_pazir from p_av_taahodat_khososiat where name_taahodat=N'" & Replace(Trim(Me.TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(Me.DataGridView3.CurrentRow.Cells.Item(0).Value.ToString) & "'  " & _
                                   "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & _
                                   " order by sale_sodor , mahe_sodor ", ClsFunction.DataType.DataTable)


        ' Columns are bound by index to the query's field names. Columns 1 and 3 stay unbound and
        ' are filled with month names below.
        DataGridView4.AutoGenerateColumns = False
        DataGridView4.DataSource = dt
        DataGridView4.Columns(0).DataPropertyName = "sale_sodor"
        DataGridView4.Columns(2).DataPropertyName = "sale_ejra"
        DataGridView4.Columns(4).DataPropertyName = "mabnaye_mohasebe"
        DataGridView4.Columns(5).DataPropertyName = "geyre_faal"
        DataGridView4.Columns(6).DataPropertyName = "maliat"
        DataGridView4.Columns(7).DataPropertyName = "anbashtgar"
        DataGridView4.Columns(8).DataPropertyName = "estegrar"
        DataGridView4.Columns(9).DataPropertyName = "entegal"
        DataGridView4.Columns(10).DataPropertyName = "code_makhfi"
        DataGridView4.Columns(11).DataPropertyName = "moavage_sale_jari"
        DataGridView4.Columns(12).DataPropertyName = "moavage_na_pazir"
        DataGridView4.Columns(13).DataPropertyName = "mahe_sodor"

        ' Grid rows are read by the same index as the DataTable rows, which the query orders by
        ' issue year and month. dt columns 1 and 3 are mahe_sodor and mahe_ejra.
        For i As Integer = 0 To DataGridView4.RowCount - 1
            DataGridView4.Rows(i).Cells.Item(1).Value = Trim(DateFunction.set_name_mah(Val(dt.Rows(i)(1).ToString)).ToString)
            DataGridView4.Rows(i).Cells.Item(3).Value = Trim(DateFunction.set_name_mah(Val(dt.Rows(i)(3).ToString)).ToString)
        Next


        ' Clears the default first-row highlight; when the grid has no current row, the error is
        ' ignored.
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch x As Exception

        End Try


    End Sub
    Private Sub sabt_jozi_2()

        ' The prompt and the row selection share one Try. Any error there is ignored, and the
        ' toolbar still switches to edit mode.
        If SaveToolStripButton.Enabled = True Then
            Try
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                Me.DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Me.DataGridView3.CurrentRow.Selected = True
            Catch ex As Exception

            End Try

            editToolStripButton.Enabled = True
            SaveToolStripButton.Enabled = False
        End If

        ' A selected employment-type row is required, because the property queries read its first
        ' cell.
        If Me.DataGridView3.SelectedRows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBoxX4.Clear()
            Me.ActiveControl = Me.DataGridView3
            Exit Sub
        End If

        ' allow_tabChenge is raised only for this one programmatic tab switch and lowered right
        ' after.
        allow_tabChenge = True
        TabControl2.SelectedTab = TabItem3
        allow_tabChenge = False
        reset_khososiat()
        Exit Sub
    End Sub
    Private Sub reset_khososiat()
        ' The calculation-basis choices depend on ComboBox6. Indexes other than 0 and 1 leave
        ' ComboBox8's items unchanged.
        If Me.ComboBox6.SelectedIndex = 0 Then
            Me.ComboBox8.Items.Clear()
            Me.ComboBox8.Items.Add("بطور ثابت")
            Me.ComboBox8.Items.Add("بر اساس کارکرد موثر")
            Me.ComboBox8.Items.Add("بر اساس 30 روز")
        End If
        If Me.ComboBox6.SelectedIndex = 1 Then
            Me.ComboBox8.Items.Clear()
            Me.ComboBox8.Items.Add("برمبنای روز")
            Me.ComboBox8.Items.Add("بر مبنای ساعت")
            Me.ComboBox8.Items.Add("هیچکدام")
        End If
        Me.NewToolStripButton.Visible = True
        Me.SaveToolStripButton.Visible = True
        Me.editToolStripButton.Visible = True
        Me.deleteToolStripButton.Visible = True
        ' Setting a space and then clearing makes the text really change, even when the box was
        ' already empty. The blank code box then tells sabte_farii to insert a new row.
        Me.TextboxX_chekadAll1.Text = " "
        Me.TextboxX_chekadAll1.Clear()
        dg_show_khososiat()
        Me.TextBoxX1.Focus()
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch x As Exception

        End Try

    End Sub
End Class
