' Manages the p_av_karkard_khososiat records for the name in TextBoxX9 and the code_estekhdam in
' the current row of DataGridView3. The rows are further limited by the form-level code_a,
' code_sh, code_b, code_da and code_dy values. sabt_jozi_2 switches to TabItem4 and calls
' reset_khososiat, which empties TextboxX_fensaroAll1 and reloads DataGridView4 through
' dg_show_khososiat. TextboxX_fensaroAll1 holds the code_makhfi of the record being edited and is
' empty for a new one; the queries use it to exclude or limit rows. sabt_khososiat_eror checks the
' input before saving, and max_code_makhfi_khososiat gives the next code_makhfi.
Partial Public Class D_Frm_Av_Marefi_karkard
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            ' CurrentRow is Nothing when the grid has no rows; the empty Catch absorbs that error.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

        Try
            ' While SaveToolStripButton is enabled the sort leaves the form state alone; otherwise
            ' reset_karkard runs after every sort.
            If SaveToolStripButton.Enabled Then Exit Sub
            reset_karkard()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        ' CellClick also fires for header cells, with a row index of -1, and nothing here checks
        ' e.RowIndex before calling dg_select.
        dg_select()
    End Sub

    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView3.Sorted
        Try
            ' Clearing TextboxX_fensaroAll2 after a sort means dg_show_khososiat will exit early
            ' until that box is filled again.
            DataGridView3.CurrentRow.Selected = 0
            TextboxX_fensaroAll2.Text = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns one more than the largest code_makhfi among rows with the same filter that
    ''' dg_show_khososiat uses. A stored maximum of 41 gives 42.
    ''' </summary>
    Private Function max_code_makhfi_khososiat() As Integer
        ' dt is not declared in this function, so the result replaces the shared variable that
        ' other methods also use.
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_karkard_khososiat where name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' MAX over no matching rows returns a single NULL row; its ToString is empty and Val
            ' gives 0, so the result is 1.
            max_code_makhfi_khososiat = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_makhfi_khososiat = 1
        End If
        ' Any value past 999999999 is turned into 0 instead of growing further.
        If max_code_makhfi_khososiat > 999999999 Then max_code_makhfi_khososiat = 0
    End Function
    Private Sub dg_show_khososiat()
        Try
            ' The grid is unbound first, so it stays empty if the checks below exit early.
            DataGridView4.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Both the name and TextboxX_fensaroAll2 must be non-blank before anything is loaded.
        If Trim(TextBoxX9.Text) = "" Or Trim(TextboxX_fensaroAll2.Text) = "" Then
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, noe_karkard,geyre_faal, anbashtgar, moavage,  entegal, estegrar ,code_makhfi from p_av_karkard_khososiat where name_karkard=N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by sale_sodor , mahe_sodor ", ClsFunction.DataType.DataTable)
        ' With AutoGenerateColumns off, the designer columns are kept and mapped by index. Columns
        ' 1 and 3 get no DataPropertyName and are filled by the loop below.
        DataGridView4.AutoGenerateColumns = False
        DataGridView4.DataSource = dt

        'Structure colomns
        DataGridView4.Columns(0).DataPropertyName = "sale_sodor"
        DataGridView4.Columns(2).DataPropertyName = "sale_ejra"
        DataGridView4.Columns(4).DataPropertyName = "noe_karkard"
        DataGridView4.Columns(5).DataPropertyName = "geyre_faal"
        DataGridView4.Columns(6).DataPropertyName = "estegrar"
        DataGridView4.Columns(7).DataPropertyName = "entegal"
        DataGridView4.Columns(8).DataPropertyName = "anbashtgar"
        DataGridView4.Columns(9).DataPropertyName = "moavage"
        DataGridView4.Columns(10).DataPropertyName = "code_makhfi"
        DataGridView4.Columns(11).DataPropertyName = "mahe_sodor"
        ' The month numbers in mahe_sodor and mahe_ejra are turned into text by
        ' DateFunction.set_name_mah. This relies on grid row i matching dt row i right after
        ' binding.
        For i As Integer = 0 To DataGridView4.Rows.Count - 1
            DataGridView4.Rows(i).Cells(1).Value = Trim(DateFunction.set_name_mah(Val(dt.Rows(i)(1).ToString)).ToString)
            DataGridView4.Rows(i).Cells(3).Value = Trim(DateFunction.set_name_mah(Val(dt.Rows(i)(3).ToString)).ToString)
        Next
        Try : DataGridView4.CurrentRow.Selected = False : Catch ex As Exception : End Try
    End Sub
    Private Sub sabt_jozi_2()
        ' Every query here reads code_estekhdam from DataGridView3's current row, so a selected
        ' row is required before moving on.
        If DataGridView3.SelectedRows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Clear()
            Me.ActiveControl = DataGridView3
            Exit Sub
        End If

        ' allow_tabChenge is raised only for this programmatic tab switch and lowered right after
        ' it.
        allow_tabChenge = True
        TabControl2.SelectedTab = TabItem4
        allow_tabChenge = False

        reset_khososiat()
    End Sub
    Private Sub reset_khososiat()
        SaveToolStripButton.Visible = True
        editToolStripButton.Visible = True
        deleteToolStripButton.Visible = True
        NewToolStripButton.Visible = True

        ' Assigning a space before Clear changes the text even when the box is already empty, so
        ' any TextChanged handler runs. The box ends empty, which the checks treat as a new
        ' record.
        TextboxX_fensaroAll1.Text = " " : TextboxX_fensaroAll1.Clear()
        dg_show_khososiat()

        TextBoxX10.Focus()
        Try : DataGridView4.CurrentRow.Selected = False : Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes, in the order written. Each failing check shows an
    ''' error, moves focus and leaves False.
    ''' </summary>
    Private Function sabt_khososiat_eror() As Boolean
        sabt_khososiat_eror = False

        ' When editing with a blank issue year, the stored sale_sodor of the edited row is loaded
        ' first so the year checks can run.
        If TextboxX_fensaroAll1.Text <> "" And Trim(TextBoxX10.Text) = "" Then TextBoxX10.Text = Trim(objDbfunctions.FunQry("select sale_sodor FROM p_av_karkard_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.string).ToString)

        ' This local dt hides the shared variable, so the queries below leave the shared one
        ' untouched.
        Dim dt As New DataTable

        If Trim(TextBoxX9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کارکرد را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TabControl2.SelectedTab = TabItem1
        ElseIf Len(Trim(TextBoxX10.Text)) < 4 Or Val(TextBoxX10.Text) < 1000 Then
            Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX10.Focus()
        ElseIf ComboBox6.SelectedItem Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox6.Focus()
        ElseIf Not controle_tarikh_rooz(Val(TextBoxX10.Text), Val(ComboBox6.SelectedIndex) + 1, "صدور", "<=now") Then
            TextBoxX10.Focus()
        ElseIf Len(Trim(TextBoxX11.Text)) < 4 Or Val(TextBoxX11.Text) < 1000 Then
            Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX11.Focus()
        ElseIf ComboBox7.SelectedItem Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox7.Focus()
        ElseIf sal_system > Val(TextBoxX11.Text) Or sal_system = Val(TextBoxX11.Text) And mah_system > Val(ComboBox7.SelectedIndex + 1) Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX11.Focus()
        ElseIf Trim(ComboBox8.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع کارکرد را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox8.Focus()
        Else
            ' Duplicate check on the same sale_sodor and mahe_sodor. When editing, the edited row
            ' is excluded through code_makhfi <>.
            If Trim(TextboxX_fensaroAll1.Text) = "" Then
                dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_karkard_khososiat where mahe_sodor ='" & Val(ComboBox6.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX10.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_karkard_khososiat where mahe_sodor ='" & Val(ComboBox6.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX10.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  code_makhfi <> '" & Val(TextboxX_fensaroAll1.Text) & "' ", ClsFunction.DataType.DataTable)
            End If
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "تاریخ صدور فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX10.Focus()
            Else
                ' A new record, where Val gives 0, is compared with the latest record overall. An
                ' edited one is compared only with records whose code_makhfi is smaller.
                If Val(TextboxX_fensaroAll1.Text) < 1 Then
                    dt = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_karkard_khososiat where name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
                Else
                    dt = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_karkard_khososiat where  code_makhfi<'" & Val(TextboxX_fensaroAll1.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
                End If
                If dt.Rows.Count > 0 Then
                    ' The input may not come before that latest record. If the latest is 1401/6,
                    ' then 1401/5 fails and 1402/1 passes; 1401/6 itself was already caught by the
                    ' duplicate check.
                    If Val(dt.Rows(0)(0).ToString) > Val(TextBoxX10.Text) Or Val(dt.Rows(0)(0).ToString) = Val(TextBoxX10.Text) And Val(dt.Rows(0)(1).ToString) > Val(ComboBox6.SelectedIndex + 1) Then
                        Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند کمتر از تاریخ صدور آخرین خصوصیت ثبت شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX10.Focus()
                        ' Leaving here keeps the result False.
                        Exit Function
                    End If
                End If
                ' code_estekhdam is looked up again in p_estekhdam, so a row removed since the
                ' grid was loaded blocks the save.
                dt = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "کد استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ElseIf in_Etelate_mahane(Val(DataGridView3.CurrentRow.Cells(0).Value.ToString), Val(TextBoxX10.Text), Val(ComboBox6.SelectedIndex + 1), True, "") Then
                    Exit Function
                Else
                    ' The only place where the result becomes True.
                    sabt_khososiat_eror = True
                End If
            End If
        End If
    End Function

End Class
