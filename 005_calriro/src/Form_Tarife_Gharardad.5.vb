' Drives keyboard entry on a two-tab form: one tab for the main record fields and one (TabItem4)
' for rows tied to a selected record id held in id_g. Each KeyDown handler moves focus along a
' fixed chain of text boxes, where Up goes back and Enter or Left goes forward. Two date boxes are
' checked through set_data.SFrm_salmali.ShamsiToMiladi and IsDate before focus may leave them.
' TextChanged handlers rewrite typed digits into slash-separated dates or comma-grouped amounts.
' Form-level function keys call sabt, b_sabt, ne and del, or their "1" counterparts, depending on
' the selected tab. A double-click on DataGridView1 or a click on TabItem4 leads to db_show1,
' which fills GridEX1 and resets the second tab's input boxes. Option Compare Text makes every
' string comparison in the file, such as the tab-name checks and blank-text tests,
' case-insensitive.
Option Compare Text
Imports Janus.Windows.GridEX

Partial Public Class Form_Tarife_Gharardad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each handler in this chain uses two independent If statements, so Up and the forward keys
    ''' are tested separately; only one can match a given key press, and Up never runs any
    ''' validation.
    ''' </summary>
    Private Sub TextBoxX6_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX6.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX5.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then TextboxX7.Focus()
    End Sub
    Private Sub TextBoxX7_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX7.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX6.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then TextboxX8.Focus()
    End Sub

    Private Sub TextBoxX8_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX8.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX7.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then TextboxX9.Focus()
    End Sub

    ''' <summary>
    ''' A date box: Enter or Left first converts the trimmed text with ShamsiToMiladi and asks
    ''' IsDate about the result. On failure the error box is shown and focus stays here, so the user
    ''' cannot step forward past an invalid date. Up still leaves without a check.
    ''' </summary>
    Private Sub TextBoxX9_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX9.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX8.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Not IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(TextboxX9.Text))) Then
                Call Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX9.Focus()
            Else
                TextboxX10.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same validation as TextboxX9; on success focus moves to TextboxX11.
    ''' </summary>
    Private Sub TextBoxX10_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX10.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX9.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Not IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(TextboxX10.Text))) Then
                Call Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX10.Focus()
            Else
                TextboxX11.Focus()
            End If
        End If
    End Sub

    Private Sub TextBoxX11_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX11.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX10.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then TextboxX12.Focus()
    End Sub

    Private Sub TextBoxX12_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX12.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX11.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then TextboxX13.Focus()
    End Sub

    Private Sub TextBoxX13_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX13.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX12.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then TextboxX14.Focus()
    End Sub

    Private Sub TextBoxX14_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX14.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX13.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then TextboxX15.Focus()
    End Sub

    Private Sub TextBoxX15_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX15.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX14.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then TextboxX16.Focus()
    End Sub

    ''' <summary>
    ''' The forward chain skips over TextboxX17 at this point: X16 goes to X18, then X18 goes to
    ''' X17.
    ''' </summary>
    Private Sub TextBoxX16_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX16.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX15.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then TextboxX18.Focus()
    End Sub

    Private Sub TextBoxX18_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX18.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX16.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then TextboxX17.Focus()
    End Sub

    ''' <summary>
    ''' Up from X17 returns to X16, not X18, so moving backward does not retrace the forward order.
    ''' Forward from X17 selects the toolbar save button rather than focusing another box.
    ''' </summary>
    Private Sub TextBoxX17_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX17.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX16.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then SaveToolStripButton.Select()
    End Sub

    ''' <summary>
    ''' Each function key checks the selected tab's Name. On "TabItem2" the plain routine runs; on
    ''' any other tab the "1" variant runs: F4 to sabt/sabt1, F8 to b_sabt/b_sabt1, F2 to ne/ne1, F5
    ''' to del/del1. Escape closes the form on every tab.
    ''' </summary>
    Private Sub Form_Tarife_Gharardad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If e.KeyCode = Keys.F4 Then
                sabt()
            End If
        Else
            If e.KeyCode = Keys.F4 Then
                sabt1()
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If e.KeyCode = Keys.F8 Then
                b_sabt()
            End If
        Else
            If e.KeyCode = Keys.F8 Then
                b_sabt1()
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If e.KeyCode = Keys.F2 Then
                ne()
            End If
        Else
            If e.KeyCode = Keys.F2 Then
                ne1()
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If e.KeyCode = Keys.F5 Then
                del()
            End If
        Else
            If e.KeyCode = Keys.F5 Then
                del1()
            End If
        End If

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Contractor field: F1 opens Form_entakhab_hasab_asli_vabaste as a modal dialog. Enter or Down
    ''' moves on only when the trimmed text is non-blank. Otherwise an error is shown, focus is put
    ''' back, and the same dialog is opened again, so the user is pushed to pick a value.
    ''' </summary>
    Private Sub TIdPamankar_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TIdPamankar.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX2.Focus()
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_asli_vabaste.ShowDialog()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TIdPamankar.Text) <> "" Then
                TextBoxX3.Focus()
            Else
                Call Pmsgbox.ShowMessage(1, "لطفا پیمانکار مورد نظر را انتخاب نمایید", "خطا", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TIdPamankar.Focus()
                Form_entakhab_hasab_asli_vabaste.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Date mask: slashes are removed, Val reads the leading digits, and Format re-inserts slashes.
    ''' For example, typing 14020315 gives Val = 14020315, which is shown as "1402/03/15". Setting
    ''' Text fires this handler again; that second pass yields the same string, so it settles. The
    ''' caret is moved to the end because replacing Text resets it.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        TextBoxX3.Text = Format(Val(Replace(TextBoxX3.Text, "/", "")), "####/##/##")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    ''' <summary>
    ''' Same date mask as TextBoxX3.
    ''' </summary>
    Private Sub TextboxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX4.TextChanged
        TextboxX4.Text = Format(Val(Replace(TextboxX4.Text, "/", "")), "####/##/##")
        TextboxX4.SelectionStart = Len(TextboxX4.Text)
    End Sub

    ''' <summary>
    ''' Same date mask as TextBoxX3.
    ''' </summary>
    Private Sub TextboxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX5.TextChanged
        TextboxX5.Text = Format(Val(Replace(TextboxX5.Text, "/", "")), "####/##/##")
        TextboxX5.SelectionStart = Len(TextboxX5.Text)
    End Sub

    ''' <summary>
    ''' Same date mask, applied to the box that is also validated on Enter.
    ''' </summary>
    Private Sub TextboxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX9.TextChanged
        TextboxX9.Text = Format(Val(Replace(TextboxX9.Text, "/", "")), "####/##/##")
        TextboxX9.SelectionStart = Len(TextboxX9.Text)
    End Sub

    ''' <summary>
    ''' Same date mask, applied to the second validated date box.
    ''' </summary>
    Private Sub TextboxX10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX10.TextChanged
        TextboxX10.Text = Format(Val(Replace(TextboxX10.Text, "/", "")), "####/##/##")
        TextboxX10.SelectionStart = Len(TextboxX10.Text)
    End Sub

    Private Sub TextboxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX6.TextChanged
        ' Amount mask: commas are removed, then Val converts the text and Format regroups it in
        ' thousands. For example, "1234567" becomes "1,234,567". Val stops at the first
        ' non-numeric character, so "12a3" turns into 12. The pattern has no decimal places, so
        ' any fractional part is rounded away.
        TextboxX6.Text = Format(Val(Replace(TextboxX6.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX6.SelectionStart = Len(TextboxX6.Text)
    End Sub

    Private Sub TextboxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX7.TextChanged
        ' Same amount mask as TextboxX6.
        TextboxX7.Text = Format(Val(Replace(TextboxX7.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX7.SelectionStart = Len(TextboxX7.Text)
    End Sub

    Private Sub TextboxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX8.TextChanged
        ' Same amount mask as TextboxX6.
        TextboxX8.Text = Format(Val(Replace(TextboxX8.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX8.SelectionStart = Len(TextboxX8.Text)
    End Sub

    Private Sub TextboxX13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX13.TextChanged
        ' Same amount mask as TextboxX6.
        TextboxX13.Text = Format(Val(Replace(TextboxX13.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX13.SelectionStart = Len(TextboxX13.Text)
    End Sub
    Private Sub TextboxX14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX14.TextChanged
        ' Same amount mask as TextboxX6.
        TextboxX14.Text = Format(Val(Replace(TextboxX14.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX14.SelectionStart = Len(TextboxX14.Text)
    End Sub

    ''' <summary>
    ''' Load opens on TabItem2 and sets it again after the focus call, then calls db_show.
    ''' </summary>
    Private Sub Form_Tarife_Gharardad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TabControl1.SelectedTab = TabItem2
        TextboxX1.Focus()
        TabControl1.SelectedTab = TabItem2

        db_show()
    End Sub

    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
    End Sub
    ''' <summary>
    ''' The second tab needs a chosen record first. Val(id_g) is 0 when id_g is empty or
    ''' non-numeric, and in that case an error is shown and db_show runs instead of db_show1.
    ''' </summary>
    Private Sub TabItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabItem4.Click
        If Val(id_g) = 0 Then
            Call Pmsgbox.ShowMessage(1, "لطفا قرارداد مورد نظر را انتخاب نمایید", "خطا", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            db_show()
        Else
            db_show1()
        End If
    End Sub

    ''' <summary>
    ''' Loads the rows for the current id_g into GridEX1, then prepares the second tab for a new
    ''' entry. It clears TextboxX101–X116, puts max_code1's result in TextBoxX20, and enables those
    ''' boxes. Any failure along the way is caught and shown in the error box. Steps that ran before
    ''' the failure stay applied, so the grid may be refreshed while the boxes are not.
    ''' </summary>
    Private Sub db_show1()

        Try
            Dim dtb As New DataTable
            ' The query is built by concatenation. It filters on id_salmali, id_g and the five
            ' code_* values, appends s right after the last condition, and sorts by r. s must
            ' therefore be empty or a fragment that continues the WHERE clause, because anything
            ' else breaks the SQL before "order by".
            dtb = objDbfunctions.FunQry(" select * from Gharadad_sorat where salmali=" & id_salmali.ToString & " and id = '" & id_g & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & s & "  order by r ", ClsFunction.DataType.DataTable)

            ' Makes the grid read-only; rows are changed only through the entry boxes and the
            ' routines called from the function keys.
            GridEX1.RootTable.AllowEdit = InheritableBoolean.False

            GridEX1.DataSource = dtb

            ' Grid columns are bound by position, so the designer's column order must match this
            ' list of field names. If fewer than 18 columns exist, indexing throws and the catch
            ' below reports it.
            GridEX1.RootTable.Columns(0).DataMember = "sanad"
            GridEX1.RootTable.Columns(1).DataMember = "date_sanad"
            GridEX1.RootTable.Columns(2).DataMember = "mab_sorat"
            GridEX1.RootTable.Columns(3).DataMember = "tadil"
            GridEX1.RootTable.Columns(4).DataMember = "zararzeyan"
            GridEX1.RootTable.Columns(5).DataMember = "pishpardakht"
            GridEX1.RootTable.Columns(6).DataMember = "alalhesab"
            GridEX1.RootTable.Columns(7).DataMember = "maliat"
            GridEX1.RootTable.Columns(8).DataMember = "mafasa"
            GridEX1.RootTable.Columns(9).DataMember = "bimeh"
            GridEX1.RootTable.Columns(10).DataMember = "hosneanjam"
            GridEX1.RootTable.Columns(11).DataMember = "arzeshafzodeh"
            GridEX1.RootTable.Columns(12).DataMember = "kosorat"
            GridEX1.RootTable.Columns(13).DataMember = "hesabpardakhti"
            GridEX1.RootTable.Columns(14).DataMember = "mab_khales"
            GridEX1.RootTable.Columns(15).DataMember = "sharh"
            GridEX1.RootTable.Columns(16).DataMember = "Id"
            GridEX1.RootTable.Columns(17).DataMember = "r"

            TextboxX101.Focus()
            TextboxX101.Clear()
            TextboxX102.Clear()
            TextboxX103.Clear()
            TextboxX104.Clear()
            TextboxX105.Clear()
            TextboxX106.Clear()
            TextboxX107.Clear()
            TextboxX108.Clear()
            TextboxX109.Clear()
            TextboxX110.Clear()
            TextboxX111.Clear()
            TextboxX112.Clear()
            TextboxX113.Clear()
            TextboxX114.Clear()
            TextboxX115.Clear()
            TextboxX116.Clear()


            ' TextBoxX20 is refilled from max_code1 on every reload, so it reflects the data just
            ' queried.
            TextBoxX20.Text = max_code1()
            TextboxX101.Enabled = True
            TextboxX102.Enabled = True
            TextboxX103.Enabled = True
            TextboxX104.Enabled = True
            TextboxX105.Enabled = True
            TextboxX106.Enabled = True
            TextboxX107.Enabled = True
            TextboxX108.Enabled = True
            TextboxX109.Enabled = True
            TextboxX110.Enabled = True
            TextboxX111.Enabled = True
            TextboxX112.Enabled = True
            TextboxX113.Enabled = True
            TextboxX114.Enabled = True
            TextboxX115.Enabled = True
            TextboxX116.Enabled = True


        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, ex.Message, "خطا", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' The record id is read from cell index 18 of the current row and passed through Val. A DBNull
    ''' cell gives "" and therefore 0, while a cell holding Nothing throws on ToString and is
    ''' reported. Switching to TabItem4 here sets SelectedTab in code rather than through a user
    ''' click on the tab.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        Try
            If DataGridView1.RowCount > 0 Then
                id_g = Val(DataGridView1.CurrentRow.Cells(18).Value.ToString)
                TabControl1.SelectedTab = TabItem4
                TextboxX101.Focus()
            End If
        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, ex.Message, "خطا", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Exit Sub skips db_show1 after an error, so the second tab is not reloaded with a
            ' half-read id.
            Exit Sub
        End Try
        ' This runs even when DataGridView1 has no rows; in that case db_show1 reloads with
        ' whatever id_g already held.
        db_show1()
    End Sub
    ''' <summary>
    ''' Same date mask as TextBoxX3, for the second tab's date box.
    ''' </summary>
    Private Sub TextboxX102_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX102.TextChanged
        TextboxX102.Text = Format(Val(Replace(TextboxX102.Text, "/", "")), "####/##/##")
        TextboxX102.SelectionStart = Len(TextboxX102.Text)
    End Sub
    ''' <summary>
    ''' TextboxX103–X111 all use the same amount mask as TextboxX6: commas stripped, Val, then
    ''' thousands grouping.
    ''' </summary>
    Private Sub TextboxX103_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX103.TextChanged
        TextboxX103.Text = Format(Val(Replace(TextboxX103.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX103.SelectionStart = Len(TextboxX103.Text)
    End Sub
    Private Sub TextboxX104_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX104.TextChanged
        TextboxX104.Text = Format(Val(Replace(TextboxX104.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX104.SelectionStart = Len(TextboxX104.Text)
    End Sub
    Private Sub TextboxX105_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX105.TextChanged
        TextboxX105.Text = Format(Val(Replace(TextboxX105.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX105.SelectionStart = Len(TextboxX105.Text)
    End Sub
    Private Sub TextboxX106_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX106.TextChanged
        TextboxX106.Text = Format(Val(Replace(TextboxX106.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX106.SelectionStart = Len(TextboxX106.Text)
    End Sub
    Private Sub TextboxX107_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX107.TextChanged
        TextboxX107.Text = Format(Val(Replace(TextboxX107.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX107.SelectionStart = Len(TextboxX107.Text)
    End Sub
    Private Sub TextboxX108_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX108.TextChanged
        TextboxX108.Text = Format(Val(Replace(TextboxX108.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX108.SelectionStart = Len(TextboxX108.Text)
    End Sub
    Private Sub TextboxX109_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX109.TextChanged
        TextboxX109.Text = Format(Val(Replace(TextboxX109.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX109.SelectionStart = Len(TextboxX109.Text)
    End Sub
    Private Sub TextboxX110_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX110.TextChanged
        TextboxX110.Text = Format(Val(Replace(TextboxX110.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX110.SelectionStart = Len(TextboxX110.Text)
    End Sub
    Private Sub TextboxX111_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX111.TextChanged
        TextboxX111.Text = Format(Val(Replace(TextboxX111.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX111.SelectionStart = Len(TextboxX111.Text)
    End Sub


End Class
