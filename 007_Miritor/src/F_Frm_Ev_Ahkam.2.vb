' Opens dialogs for the decrees of the employee selected in the first grid: the details form for
' the decree selected in the second grid or for a new one, and the pay form for an existing
' decree. Both handlers copy five codes from the current personnel row into set_data and call
' setSalmali before running any query. They then check the database again, because another user
' may have deleted the employee or decree since the grids loaded; on a miss they reload the grid
' and stop. State passes through set_data, the fields new_hokm and row, and fields on the target
' form, all set before ShowDialog.
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example ab'c
    ''' becomes ab''c, which the server reads back as ab'c.
    ''' </summary>
    Private Shared Function EscapeSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub moshakhasat_btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles moshakhasat_btn.Click

        ' A personnel row must be current, because cell 2 of it supplies code_p in every query
        ' below.
        If DataGridView1.Row < 0 Or DataGridView1.CurrentRow Is Nothing Then

            Pmsgbox.ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' If any cell is empty, the user is told and nothing further is done, so no query runs on
        ' codes left from an earlier selection.
        Try
            set_data.code_a = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            set_data.code_sh = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            set_data.code_b = Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString)
            set_data.code_da = Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString)
            set_data.code_dy = Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString)

            set_data.setSalmali(DateSalentekhabi)
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        ' Confirms that the employee still exists under the same code_p and five codes. If no row
        ' comes back, dg1_show reloads the personnel grid so the deleted entry disappears.
        Dim dt As DataTable = objDbfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" & EscapeSql(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString())) & "'      and code_a='" & EscapeSql(set_data.code_a) & "'  and code_sh='" & EscapeSql(set_data.code_sh) & "' and code_b='" & EscapeSql(set_data.code_b) & "' and code_da='" & EscapeSql(set_data.code_da) & "' and code_dy='" & EscapeSql(set_data.code_dy) & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg1_show()
            Exit Sub
        End If


        ' A selected decree row means editing that decree. Its number in cell 1 must still exist
        ' in p_Ev_Ahkam_Moshakhasat, and it is passed to the details form through t5.Tag. With no
        ' row selected a new decree is opened, which is allowed only while c1 shows its first
        ' item; t5.Tag is then emptied.
        If DataGridView2.SelectedRows.Count > 0 Then

            dt = objDbfunctions.FunQry("select olaviat FROM p_Ev_Ahkam_Moshakhasat where  code_p='" & EscapeSql(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString())) & "'      and code_a='" & EscapeSql(set_data.code_a) & "'  and code_sh='" & EscapeSql(set_data.code_sh) & "' and code_b='" & EscapeSql(set_data.code_b) & "' and code_da='" & EscapeSql(set_data.code_da) & "' and code_dy='" & EscapeSql(set_data.code_dy) & "'   and sh_hokm=N'" & EscapeSql(Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)) & "'    ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " حکم فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg2_show()
                Exit Sub
            End If
            new_hokm = False
            F_Frm_Ev_Ahkam_Moshakhasat.t5.Tag = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)

        Else
            If c1.SelectedItem <> c1.Items.Item(0) Then
                Pmsgbox.ShowMessage(1, "لطفا پرسنل فعال را انتخاب کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            new_hokm = True
            F_Frm_Ev_Ahkam_Moshakhasat.t5.Tag = ""

        End If

        ' row records where to put the cursor after the grid reloads. A new decree uses the last
        ' index, so with 4 rows row is 3; an edit keeps the current row's index.
        If new_hokm Then
            row = DataGridView2.Rows.Count - 1
        Else
            row = DataGridView2.CurrentCell.RowIndex
        End If


        ' ShowDialog blocks until the details form closes, and Dispose then releases it.
        F_Frm_Ev_Ahkam_Moshakhasat.ShowDialog()
        F_Frm_Ev_Ahkam_Moshakhasat.Dispose()
        ' The pay and other-factors forms hide the details form while they show; under Mono the
        ' details form then leaves this window disabled when it closes.
        Enabled = True

        ' Reloading the decree grid shows the saved changes but loses the current cell, which the
        ' block below restores.
        dg2_show()


        ' Reselects the remembered row. If that index no longer exists, for example because the
        ' list got one row shorter, the row above is tried. If that also fails, the selection
        ' stays as the reload left it.
        Try
            DataGridView2.CurrentCell = DataGridView2.Rows(row).Cells(0)

        Catch ex As Exception
            Try
                DataGridView2.CurrentCell = DataGridView2.Rows(row - 1).Cells(0)
            Catch ex2 As Exception

            End Try

        End Try

    End Sub

    Private Sub hogogMazaya_btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles hogogMazaya_btn.Click
        ' The pay form needs an existing decree, so a selected and current row in the second grid
        ' is required.
        If DataGridView2.SelectedRows.Count = 0 Or DataGridView2.CurrentRow Is Nothing Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The codes are copied again rather than relying on values left by an earlier click, since
        ' the personnel selection may have changed in between.
        Try
            set_data.code_a = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            set_data.code_sh = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            set_data.code_b = Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString)
            set_data.code_da = Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString)
            set_data.code_dy = Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString)

            set_data.setSalmali(DateSalentekhabi)
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        Dim dt As DataTable = objDbfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" & EscapeSql(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString())) & "'      and code_a='" & EscapeSql(set_data.code_a) & "'  and code_sh='" & EscapeSql(set_data.code_sh) & "' and code_b='" & EscapeSql(set_data.code_b) & "' and code_da='" & EscapeSql(set_data.code_da) & "' and code_dy='" & EscapeSql(set_data.code_dy) & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg1_show()
            Exit Sub
        End If


        ' Besides checking that the decree still exists, this query supplies olaviat for the pay
        ' form.
        dt = objDbfunctions.FunQry("select olaviat FROM p_Ev_Ahkam_Moshakhasat where  code_p='" & EscapeSql(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString())) & "'      and code_a='" & EscapeSql(set_data.code_a) & "'  and code_sh='" & EscapeSql(set_data.code_sh) & "' and code_b='" & EscapeSql(set_data.code_b) & "' and code_da='" & EscapeSql(set_data.code_da) & "' and code_dy='" & EscapeSql(set_data.code_dy) & "'   and sh_hokm=N'" & EscapeSql(Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)) & "'    ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " حکم فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg2_show()
            Exit Sub
        End If


        ' Val reads the leading number and gives 0 for empty text, so "12" gives 12 and an empty
        ' value gives 0, and CInt does not throw.
        F_Frm_Ev_Ahkam_Hogog.olaviat = CInt(Val(dt.Rows(0).Item(0).ToString))


        ' Looks up the decree type by the title in cell 0. Only the type "غیر حقوق" blocks the pay
        ' form. If no matching type row exists, the check is skipped and the form still opens.
        dt = objDbfunctions.FunQry("SELECT noe FROM p_Ev_Anvae_Hokm where anvan =N'" & EscapeSql(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)) & "'        and code_a='" & EscapeSql(set_data.code_a) & "'  and code_sh='" & EscapeSql(set_data.code_sh) & "' and code_b='" & EscapeSql(set_data.code_b) & "' and code_da='" & EscapeSql(set_data.code_da) & "' and code_dy='" & EscapeSql(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If Trim(dt.Rows(0).Item(0).ToString) = "غیر حقوق" Then
                Pmsgbox.ShowMessage(1, "حکم مورد نظر غیر حقوقی است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If


        F_Frm_Ev_Ahkam_Hogog.anvan = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)

        F_Frm_Ev_Ahkam_Hogog.t1.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
        ' Cells 3 and 4 of the personnel row are joined with one space, then trimmed as a whole.
        F_Frm_Ev_Ahkam_Hogog.t2.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString & " " & DataGridView1.CurrentRow.Cells(4).Value.ToString)

        ' An empty cell 5 becomes 0 through Val instead of raising an error.
        F_Frm_Ev_Ahkam_Hogog.code_estakhdam = CInt(Val(DataGridView2.CurrentRow.Cells(5).Value.ToString))

        F_Frm_Ev_Ahkam_Hogog.data_ejra = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)

        F_Frm_Ev_Ahkam_Hogog.sh_hokm = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)

        ' Every field above is set before the modal call, because the pay form reads them once it
        ' is shown.
        F_Frm_Ev_Ahkam_Hogog.ShowDialog()


    End Sub

End Class
