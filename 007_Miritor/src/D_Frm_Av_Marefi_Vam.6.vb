' Keeps the per-employment-type settings of a loan: issue and execution dates, ceiling, flags and
' a hidden sequence code stored in p_av_vam_khososiat, shown in DataGridView4 and keyed by the
' loan name in TextboxX_chekadAll3 and the current row of DataGridView3. sabt_jozi_2 confirms
' saving, then switches to TabItem3 and calls reset_khososiat, which clears the hidden code box
' and reloads the grid through dg_show_khososiat. sabt_khososiat_erore validates an entry, editing
' when TextboxX_chekadAll1 holds a code, and max_code_makhfi_khososiat supplies the next code for
' the same loan and employment type. A separate handler resolves an organization code to its name.
Partial Public Class D_Frm_Av_Marefi_Vam
    Inherits System.Windows.Forms.Form

#Region "entekhab sanad pardakhti"
    ''' <summary>
    ''' Resolves the organization code typed in TextBoxX9 to its name in TextBoxX10, matching only
    ''' rows whose geyre_faal is '0'; a code with no such row leaves the name empty.
    ''' </summary>
    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles TextBoxX9.TextChanged
        ' Both tests are needed because Val reads a leading number, so "12ab" gives 12 but fails
        ' IsNumeric and the boxes are cleared; clearing an already empty box raises no further
        ' TextChanged, so the re-entry this causes stops at once.
        If Val(TextBoxX9.Text) <> 0 And IsNumeric(Trim(TextBoxX9.Text)) = True Then
            dt = objDbfunctions.FunQry("SELECT name_sazeman from p_sazeman where code_sazeman = '" & Val(TextBoxX9.Text) & "' and geyre_faal ='0' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Trim(dt.Rows(0)(0).ToString)
            Else
                TextBoxX10.Clear()
            End If
        Else
            TextBoxX9.Clear()
            TextBoxX10.Clear()
        End If
    End Sub
#End Region

#Region "tabe makhfi khososiat"
    ''' <summary>
    ''' An aggregate query with no GROUP BY returns one row even with no matches, and its NULL
    ''' becomes "" so Val gives 0 and the first code is 1; a stored maximum of 41 gives 42.
    ''' </summary>
    Private Function max_code_makhfi_khososiat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_vam_khososiat where " & _
                                       "name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and " & _
                                       "code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'", _
                                       ClsFunction.DataType.DataTable)
        Dim max As Integer
        If dt.Rows.Count > 0 Then
            max = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max = 1
        End If
        ' Codes past 999999999 fall back to 0 rather than growing further.
        If max > 999999999 Then
            max = 0
        End If
        Return max
    End Function
#End Region

#Region "sabt , ejra , ..."
    ''' <summary>
    ''' Clearing the binding first lets the grid start empty; if even that throws, nothing else is
    ''' loaded.
    ''' </summary>
    Private Sub dg_show_khososiat()
        Try
            DataGridView4.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Both the loan name and TextboxX_chekadAll2 must be filled, otherwise the grid stays
        ' empty.
        If Trim(TextboxX_chekadAll3.Text) = "" Or Trim(TextboxX_chekadAll2.Text) = "" Then Exit Sub

        dt = objDbfunctions.FunQry("SELECT  sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, sagfe_vam, geyre_faal, maliat, anbashtgar, estegrar, entegal,code_makhfi from p_av_vam_khososiat where name_vam=N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' order by sale_sodor , mahe_sodor ", ClsFunction.DataType.DataTable)
        '------------------------------
        DataGridView4.AutoGenerateColumns = False
        ' Only the listed columns are bound by name; columns 1 and 3 stay unbound so they can hold
        ' month names.
        DataGridView4.DataSource = dt
        DataGridView4.Columns(0).DataPropertyName = "sale_sodor"
        DataGridView4.Columns(2).DataPropertyName = "sale_ejra"
        DataGridView4.Columns(4).DataPropertyName = "sagfe_vam"
        DataGridView4.Columns(5).DataPropertyName = "geyre_faal"
        DataGridView4.Columns(6).DataPropertyName = "maliat"
        DataGridView4.Columns(7).DataPropertyName = "anbashtgar"
        DataGridView4.Columns(8).DataPropertyName = "estegrar"
        DataGridView4.Columns(9).DataPropertyName = "entegal"
        DataGridView4.Columns(10).DataPropertyName = "code_makhfi"
        '++++++++++++++++++++++++++
        For i As Integer = 0 To DataGridView4.RowCount - 1
            ' Relies on grid row i being data row i, since nothing re-sorts the grid; the stored
            ' month numbers of issue and execution are turned into names by set_name_mah.
            DataGridView4.Rows(i).Cells(1).Value = Trim(set_name_mah(Val(dt.Rows(i)(1).ToString)).ToString)
            DataGridView4.Rows(i).Cells(3).Value = Trim(set_name_mah(Val(dt.Rows(i)(3).ToString)).ToString)
        Next
        '----------------------------
        Try
            ' CurrentRow is Nothing when the grid has no rows, so the failure is ignored.
            DataGridView4.CurrentRow.Selected = False
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' When saving is still enabled the user is asked first; answering No leaves both toolbar
    ''' states untouched, while Yes swaps save off and edit on.
    ''' </summary>
    Private Sub sabt_jozi_2()
        If SaveToolStripButton.Enabled = True Then

            Try
                ' Any exception here, such as DataGridView3 having no current row, is swallowed;
                ' the selected-row check below then reports the missing employment type.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                DataGridView3.CurrentRow.Selected = True
            Catch
            End Try
            editToolStripButton.Enabled = True
            SaveToolStripButton.Enabled = False
        End If

        If DataGridView3.SelectedRows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Clear()
            Me.ActiveControl = DataGridView3
        Else
            ' allow_tabChenge is raised only around this programmatic switch to TabItem3 and
            ' lowered right after.
            allow_tabChenge = True
            TabControl2.SelectedTab = TabItem3
            allow_tabChenge = False
            reset_khososiat()
        End If
    End Sub
    Private Sub reset_khososiat()
        NewToolStripButton.Visible = True
        SaveToolStripButton.Visible = True
        editToolStripButton.Visible = True
        deleteToolStripButton.Visible = True
        '------------------
        TextboxX_chekadAll1.Text = " "
        TextboxX_chekadAll1.Clear()
        '------------------ 
        dg_show_khososiat()
        '-----------focuse on textbox
        TextBoxX1.Focus()
        '----------------
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes; each failing branch shows its message or moves
    ''' focus and leaves the result False, and checks run in order, so only the first failure is
    ''' reported.
    ''' </summary>
    Private Function sabt_khososiat_erore() As Boolean
        Dim re As Boolean = False
        ' When editing with the year box blank, the stored issue year of that record is filled in
        ' before validation.
        If TextboxX_chekadAll1.Text <> "" And Trim(TextBoxX1.Text) = "" Then

            TextBoxX1.Text = Trim(objDbfunctions.FunQry("select sale_sodor FROM p_av_vam_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'", ClsFunction.DataType.[String]).ToString)
        End If
        Dim dti As New DataTable
        '----------------
        If Trim(TextboxX_chekadAll3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا وام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TabControl2.SelectedTab = TabItem1

            '----------------
        ElseIf Len(Trim(TextBoxX1.Text)) < 4 Or Val(TextBoxX1.Text) < 1000 Then
            Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            '--------------------
        ElseIf ComboBox1.SelectedItem Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox1.Focus()

        ElseIf in_Etelate_mahane(Val(DataGridView3.CurrentRow.Cells(0).Value.ToString), Val(TextBoxX1.Text), Val(ComboBox1.SelectedIndex + 1), True, "") = True Then
            '----------------------------
        ElseIf controle_tarikh_rooz(Val(TextBoxX1.Text), Val(ComboBox1.SelectedIndex) + 1, "صدور", "<=now") = False Then
            TextBoxX1.Focus()
        ElseIf Len(Trim(TextBoxX11.Text)) < 4 Or Val(TextBoxX11.Text) < 1000 Then
            Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX11.Focus()
            '--------------------
        ElseIf ComboBox7.SelectedItem Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox7.Focus()

            '---------------------------
        ElseIf sal_system > Val(TextBoxX11.Text) Or _
        (sal_system = Val(TextBoxX11.Text) And mah_system > Val(ComboBox7.SelectedIndex + 1)) Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX11.Focus()
            '-----------------------------
        ElseIf Trim(TextBoxX7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سقف وام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX7.Focus()

            '------------
        Else
            ' A new record checks for any existing row with the same issue year and month; an edit
            ' excludes its own code_makhfi, so resaving unchanged dates is allowed.
            If Trim(TextboxX_chekadAll1.Text) = "" Then
                dti = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_vam_khososiat where mahe_sodor ='" & Val(ComboBox1.SelectedIndex + 1) & _
                "' and sale_sodor = '" & Val(TextBoxX1.Text) & _
                "' and name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & _
                "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & _
                "' ", ClsFunction.DataType.DataTable)
            Else
                dti = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_vam_khososiat where mahe_sodor ='" & Val(ComboBox1.SelectedIndex + 1) & _
                "' and sale_sodor = '" & Val(TextBoxX1.Text) & _
                "' and name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & _
                "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & _
                "' and  code_makhfi <> '" & Val(TextboxX_chekadAll1.Text) & _
                "' ", ClsFunction.DataType.DataTable)
            End If
            '-------------------
            If dti.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "تاریخ صدور فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
            Else
                ' A new record is compared with the latest issue date overall, an edited one only
                ' with records of a lower code_makhfi, that is, those created before it.
                If Val(TextboxX_chekadAll1.Text) < 1 Then
                    dti = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_vam_khososiat where name_vam=N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
                Else
                    dti = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_vam_khososiat where  code_makhfi<'" & Val(TextboxX_chekadAll1.Text) & "' and name_vam=N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
                End If
                If dti.Rows.Count > 0 Then
                    ' Issue dates must not go backwards: if the latest is year 1402 month 7, month
                    ' 5 of 1402 is rejected and month 8 passes; an equal date was already caught
                    ' as a duplicate.
                    If Val(dti.Rows(0)(0).ToString) > Val(TextBoxX1.Text) Or _
                    (Val(dti.Rows(0)(0).ToString) = Val(TextBoxX1.Text) And Val(dti.Rows(0)(1).ToString) > Val(ComboBox1.SelectedIndex + 1)) Then
                        Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند کمتر از تاریخ صدور آخرین خصوصیت ثبت شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX1.Focus()
                    Else
                        re = True
                    End If
                Else
                    ' With no earlier record there is nothing to order against, so the entry is
                    ' accepted.
                    re = True
                End If
            End If
        End If

        Return re
    End Function
#End Region

End Class
