' Handles saving, editing and deleting records in the Fish table, all scoped by id_salmali and the
' five code_a/code_sh/code_b/code_da/code_dy values, plus direct toggling of the vosol flag from
' the grid. Edite first checks FrmFlag in the system database for another user's lock on the same
' record, then writes its own lock. Save and Delete remove that lock and call reset, so the
' expected order is Edite, then Save or Delete. Option Compare Text makes string comparisons in
' this file case-insensitive.
Option Compare Text
Imports calriro.ClsFunction
Imports Janus.Windows.GridEX
Partial Public Class Form_Kh_Fish
    Inherits System.Windows.Forms.Form

    Private Sub Save()
        Dim dtbl As New DataTable
        ' Any sanad row with noe 1 or 2 in the same year and code scope blocks saving. The same
        ' query guards Edite.
        dtbl = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
        If dtbl.Rows.Count > 0 Then
            ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Date1() = False Then
            Tdate.Focus()
            Exit Sub
        End If
        If TIdDaramad.Text.Trim = "" Then
            ShowMessage(1, "لطفا حساب درآمد را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TIdDaramad.Focus()
            Exit Sub
        End If
        ' Both the Latin comma and the Arabic comma are stripped before Val, so "1,250,000"
        ' becomes 1250000. A blank or non-numeric amount gives 0 and is rejected, as is any amount
        ' below 1.
        If Val(TMab.Text.Replace(",", "").Replace("،", "")) < 1 Then
            ShowMessage(1, "لطفا مبلغ فیش را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TMab.Focus()
            Exit Sub
        End If
        ' An empty date field or one showing only the "//" of a blank mask is accepted. Anything
        ' else must be a valid date after tabdil converts it.
        If IsDate(tabdil(TDateFish.Text)) = False And TDateFish.Text.Trim <> "" And TDateFish.Text.Trim <> "//" Then
            ShowMessage(1, "لطفا تاریخ فیش را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TDateFish.Focus()
            Exit Sub
        End If
        If TvarizKonande.Text.Trim = "" Then
            ShowMessage(1, "لطفا واریز کننده را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TvarizKonande.Focus()
            Exit Sub

        End If
        If TIdBank.Text.Trim = "" Then
            ShowMessage(1, "لطفا بانک مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TIdBank.Focus()
            Exit Sub

        End If

        If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Tdate.Focus()
            Exit Sub
        Else
            Dim d As DataTable
            ' This lookup only decides between insert and update. It matches on Val(TId.Text), so
            ' a new record with TId 0 or blank normally finds no row and is inserted.
            d = objDbfunctions.FunQry(" select  CAST(0 AS bit) AS a,FishShow.* from FishShow where  Id='" & Val(TId.Text) & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
            Dim ID As Integer
            ID = 0
            ' A new record takes its Id from max_code(). An existing one keeps the number typed in
            ' TId.
            If Val(TId.Text) = 0 Then
                ID = max_code()
            Else
                ID = Val(TId.Text)
            End If
            ' The check box is stored as the integer 0 or 1, matching what the grid's CellEdited
            ' writes.
            Dim vosol As Integer
            vosol = 0
            If ChVosol.Checked = True Then
                vosol = 1
            End If
            If d.Rows.Count < 1 Then
                ' New rows are written with IdSanad '0'. VarizKOnan and Sharh use N'' literals so
                ' non-ASCII text is kept.
                objDbfunctions.FunQry(" insert into Fish (salmali, Id, Date, MablageFish, ShomareFish, DateFish, code_gb, code_kb, code_mb, code_tb, code_t2b, VarizKOnan, Sharh, IdSanad, code_a, code_sh, code_b, code_da, code_dy,vosol,CodeMeli,Tel)values ('" & id_salmali & "', '" & ID & "', '" & Tdate.Text.Replace("'", "''") & "', '" & Val(TMab.Text.Replace(",", "").Replace("،", "")) & "', '" & TShFish.Text.Replace("'", "''") & "', '" & TDateFish.Text.Replace("'", "''") & "', '" & code_gb & "', '" & code_kb & "', '" & code_mb & "', '" & code_tb & "', '" & code_t2b & "', N'" & TvarizKonande.Text.Trim.Replace("'", "''") & "', N'" & Tsharh.Text.Trim.Replace("'", "''") & "', '0', '" & code_a & "', '" & code_sh & "', '" & code_b & "', '" & code_da & "', '" & code_dy & "', " & vosol & ",'" & TColeMeli.Text.Trim.Replace("'", "''") & "','" & TTel.Text.Trim.Replace("'", "''") & "') ", DataType.DataTable)


            Else
                ' The WHERE clause uses the same key as the lookup above. Only the amount, dates,
                ' bank codes, payer, description, vosol, CodeMeli and Tel change.
                objDbfunctions.FunQry(" update Fish set CodeMeli='" & TColeMeli.Text.Trim.Replace("'", "''") & "',Tel='" & TTel.Text.Trim.Replace("'", "''") & "' , Date='" & Tdate.Text.Replace("'", "''") & "', MablageFish='" & Val(TMab.Text.Replace(",", "").Replace("،", "")) & "', ShomareFish='" & TShFish.Text.Replace("'", "''") & "', DateFish='" & TDateFish.Text.Replace("'", "''") & "', code_gb='" & code_gb & "', code_kb='" & code_kb & "', code_mb='" & code_mb & "', code_tb='" & code_tb & "', code_t2b='" & code_t2b & "', VarizKOnan= N'" & TvarizKonande.Text.Trim.Replace("'", "''") & "', Sharh=N'" & Tsharh.Text.Trim.Replace("'", "''") & "', vosol=" & vosol & "  where  Id='" & Val(TId.Text) & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)

            End If

            ' Removes the current user's FrmFlag lock taken in Edite. It uses Val(TId.Text), so
            ' for a newly inserted record it targets code 0, not the new ID.
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code & " and code =" & Val(TId.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)

            ' N is cleared before reset runs, and TId is enabled again so another record can be
            ' picked.
            N = False
            TId.Enabled = True
            reset()

        End If

    End Sub
    Private Sub SaveToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveToolStripButton.Click
        Save()
    End Sub

    Private Sub Edite()
        Dim dtbl As New DataTable
        dtbl = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
        If dtbl.Rows.Count > 0 Then

            ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Looks for a lock on this record held by any user other than set_data.code. The current
        ' user's own lock does not block re-editing.
        dtbl = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code & " and code =" & Val(TId.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)

        If dtbl.Rows.Count > 0 Then

            ' The first lock row's NameKarbar is shown, so the user can see who holds the record.
            ShowMessage(1, " کد شماره " & Me.TId.Text & " توسط کاربر " & Trim(dtbl.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TId.Focus()
            Exit Sub
        Else
            If ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Tdate.Focus()
                Exit Sub
            Else
                ' A lock is written only for an existing record (TId above 0). Edite still unlocks
                ' the fields for TId 0, just without a lock row.
                If Val(TId.Text) > 0 Then
                    objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & "','" & TId.Text.Trim.Replace("'", "''") & "','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", DataType.DataTable)
                End If


            End If
            ' Puts the form into editing mode. Save and Delete become available, while print, new
            ' and edit are disabled. TId is disabled so the key cannot change during the edit.
            SaveToolStripButton.Enabled = True
            PrintToolStripButton.Enabled = False
            EditeBtn.Enabled = False
            DeleteBtn.Enabled = True
            NewToolStripButton.Enabled = False
            TId.Enabled = False

            TColeMeli.Enabled = True
            TTel.Enabled = True

            Tdate.Enabled = True
            TSanad.Enabled = True
            TMab.Enabled = True
            ChVosol.Enabled = True
            Tsharh.Enabled = True
            TDateFish.Enabled = True
            TIdBank.Enabled = True
            ' The bank and income name boxes stay disabled. Only their Id fields are editable.
            TNameBank.Enabled = False
            TNameDaramad.Enabled = False
            TvarizKonande.Enabled = True
            TShFish.Enabled = True
        End If
    End Sub
    Private Sub EditeBtn_Click(sender As System.Object, e As System.EventArgs) Handles EditeBtn.Click
        Edite()
    End Sub
    Private Sub Delete()
        If ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Tdate.Focus()
        Else
            ' The Fish row and its FishDaramad rows are deleted with the same key, so no
            ' FishDaramad rows for that Id are left behind.
            objDbfunctions.FunQry(" delete from  Fish   where  Id='" & Val(TId.Text) & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
            objDbfunctions.FunQry(" delete from  FishDaramad   where  Id='" & Val(TId.Text) & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
            ' The lock is released through FlagQuery with FlagKeys rather than the inline DELETE
            ' that Save uses.
            ClsFunction.FlagQuery("delete from FrmFlag where" & FlagKeys, Me.Name.Trim, TId.Text)
            TId.Enabled = True
            reset()
        End If
    End Sub
    Private Sub DeleteBtn_Click(sender As System.Object, e As System.EventArgs) Handles DeleteBtn.Click
        Delete()
    End Sub

    Private Sub NewToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NewToolStripButton.Click
        TId.Enabled = True

        reset()
    End Sub
    Private Sub GridEX1_CellEdited(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEX1.CellEdited

        ' A failure before the update is stored, such as having no current row, is shown to the
        ' user. A failure in the TId refresh after the update is ignored.
        Dim stored As Boolean = False
        Try
            ' Column 1 is the vosol check box and cell 2 holds the record Id. Only edits to column
            ' 1 are written back.
            If GridEX1.CurrentColumn.Index = 1 Then
                Dim vosol As Integer
                vosol = 0
                If Convert.ToBoolean(GridEX1.CurrentRow.Cells(1).Value) = True Then
                    vosol = 1
                End If
                ' The update goes straight to the Fish table. It does not pass through Save, its
                ' validations or its lock.
                objDbfunctions.FunQry("update Fish set vosol=" & vosol & " where id =" & Val(GridEX1.CurrentRow.Cells(2).Value.ToString) & "  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
                stored = True

                If TId.Enabled = True Then
                    Dim id As Integer
                    ' Setting Text to its current value raises no TextChanged event. Clearing TId
                    ' first makes the reassignment register as a change. A non-numeric TId throws
                    ' here, which the catch then ignores because the update was already stored.
                    id = TId.Text
                    TId.Clear()
                    TId.Text = id
                End If

            End If
        Catch ex As Exception
            If stored = False Then
                ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End Try
    End Sub

    Private Sub GridEX1_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridEX1.CurrentCellChanged
        Try
            ' Syncing only happens while TId is enabled. During an edit, TId is disabled, so
            ' moving through the grid does not change the record being edited.
            If TId.Enabled = True Then
                ' TId is assigned only when the row's Id differs. This avoids raising a change
                ' event for the record already shown.
                If Val(TId.Text) <> Val(GridEX1.CurrentRow.Cells(2).Value.ToString) Then

                    TId.Text = Val(GridEX1.CurrentRow.Cells(2).Value.ToString)

                End If
                ' When TSanad holds a positive number and a row is selected, the vosol column
                ' becomes read-only. Otherwise it stays an editable check box.
                If Val(TSanad.Text) > 0 And GridEX1.Row > -1 Then
                    GridEX1.RootTable.Columns(1).EditType = EditType.NoEdit
                    GridEX1.RootTable.Columns(1).FilterEditType = FilterEditType.CheckBox

                Else
                    GridEX1.RootTable.Columns(1).EditType = EditType.CheckBox


                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
