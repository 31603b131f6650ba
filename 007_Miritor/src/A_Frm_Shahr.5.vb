' Manages a three-tab form over the p_keshvar, p_ostan and p_shahr tables. Key presses and
' toolbar-state checks send reset, save and delete to the routine for whichever tab is selected.
' The p_ostan and p_shahr edit routines claim a row through a shared lock table: a row counts as
' held when FrmFlagShow shows a flag from another CodeKarbar for the same form-name suffix, code
' and code_a…code_dy context. Claiming a row inserts the current user's FrmFlag row and sets
' sabt='0', flag='1' on the data row. The code boxes' TextChanged handlers load or clear the
' matching fields and reject codes above the current maximum.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports calriro

Partial Public Class A_Frm_Shahr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run in a fixed order: a code is entered, the row still exists under the country code
    ''' in TextboxX_fensaroAll10, no other user holds it, Edit_Enable passes, and the user confirms.
    ''' Only after all of these is the lock written and the row updated.
    ''' </summary>
    Private Sub edit_ostan()
        If Trim(TextboxX_fensaroAll4.Text) = "" Then Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextboxX_fensaroAll4.Focus() : Exit Sub

        ' Val turns non-numeric text into a number, so "12a" queries code 12 and "abc" queries
        ' code 0. The row is matched by both country and province code.
        dt = objDbfunctions.FunQry("SELECT code_ostan FROM p_ostan where code_keshvar='" & Val(TextboxX_fensaroAll10.Text) & "' and code_ostan ='" & Val(TextboxX_fensaroAll4.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' The form is reset so it does not keep showing a row that is no longer in p_ostan.
            reset_ostan()
            Exit Sub
        End If
        ' Because of CodeKarbar <> code_karbar, the user's own earlier flags never block them.
        ' NameKarbar from the first matching row names the holder in the message.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_fensaroAll4.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The key passed to Edit_Enable joins the two trimmed codes with "~", for example province
        ' 5 in country 1 gives "5~1". A False result ends the edit with nothing written.
        If Edit_Enable("p_ostan", Trim(TextboxX_fensaroAll4.Text) & "~" & Trim(TextboxX_fensaroAll10.Text), True) <> True Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Edit_Enable and the lock query are repeated after the confirmation dialog because the
        ' dialog waits on the user, and another session may claim the row in the meantime.
        If Edit_Enable("p_ostan", Trim(TextboxX_fensaroAll4.Text) & "~" & Trim(TextboxX_fensaroAll10.Text), True) <> True Then Exit Sub
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_fensaroAll4.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            ' The flag is written with the same "_2" suffix, code and context values that the
            ' check query filters on, so other users' checks find it. salmali is fixed at '0' on
            ' both sides.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "_2','" & Val(TextboxX_fensaroAll4.Text) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
            ' This update touches only the one row keyed by country and province code. It runs
            ' after the lock is written, so a concurrent editor is already blocked.
            objDbfunctions.FunQry("update p_ostan set sabt='0',flag='1' where code_keshvar='" & Val(TextboxX_fensaroAll10.Text) & "' and code_ostan ='" & Val(TextboxX_fensaroAll4.Text) & "'", ClsFunction.DataType.DataTable)
            ' Focus then moves to the box that TextboxX_fensaroAll4_TextChanged fills with
            ' name_ostan.
            set_sabt_edit_ostan()
            TextboxX_fensaroAll5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same order as edit_ostan but keys the row by three codes (boxes 10, 11 and 6)
    ''' and uses the "_3" suffix. It makes no Edit_Enable call, so after confirmation only the lock
    ''' check is repeated.
    ''' </summary>
    Private Sub edit_shahr()
        If Trim(TextboxX_fensaroAll6.Text) = "" Then Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextboxX_fensaroAll6.Focus() : Exit Sub

        dt = objDbfunctions.FunQry("SELECT code_shahr FROM p_shahr where code_keshvar='" & Val(TextboxX_fensaroAll10.Text) & "' and code_ostan ='" & Val(TextboxX_fensaroAll11.Text) & "' and code_shahr = '" & Val(TextboxX_fensaroAll6.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_shahr()
            Exit Sub
        End If
        ' The lock key holds only the p_shahr code, not the codes from boxes 10 and 11, so a flag
        ' on the same code under another p_ostan also matches.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_fensaroAll6.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_fensaroAll6.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "_3','" & Val(TextboxX_fensaroAll6.Text) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
            ' The where clause repeats the three-part key used by the existence check above, so
            ' only the row that was verified is changed.
            objDbfunctions.FunQry("update p_shahr set sabt='0',flag='1' where code_keshvar='" & Val(TextboxX_fensaroAll10.Text) & "' and code_ostan ='" & Val(TextboxX_fensaroAll11.Text) & "'  and code_shahr = '" & Val(TextboxX_fensaroAll6.Text) & "' ", ClsFunction.DataType.DataTable)
            set_sabt_edit_shahr()
            TextboxX_fensaroAll7.Focus()
        End If


    End Sub

    ''' <summary>
    ''' TextChanged fires on every keystroke and on every change made in code, so each typed
    ''' character runs a query. A hit copies column 0 (name_keshvar) into box 3 and column 1
    ''' (pish_shomare_keshvar) into box 2.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll1.TextChanged
        dt = objDbfunctions.FunQry("SELECT name_keshvar,pish_shomare_keshvar from p_keshvar where code_keshvar='" & Val(TextboxX_fensaroAll1.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextboxX_fensaroAll3.Text = Trim(dt.Rows(0).Item(0).ToString)
            TextboxX_fensaroAll2.Text = Trim(dt.Rows(0).Item(1).ToString)
        Else
            ' A code with no row is accepted as new only up to whatever max_code_keshvar()
            ' returns. For example, with a return of 8, typing 9 is rejected, while 8 clears the
            ' fields and is treated as unused.
            If Val(TextboxX_fensaroAll1.Text) > max_code_keshvar() Then
                Pmsgbox.ShowMessage(1, "کد " & " " & max_code_keshvar() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Clearing the box raises TextChanged again with empty text. That second pass
                ' queries code 0 and ends in the cleared-field branch.
                TextboxX_fensaroAll1.Clear()
                TextboxX_fensaroAll1.Focus()
                Exit Sub
            End If
            TextboxX_fensaroAll2.Clear()
            TextboxX_fensaroAll3.Clear()
        End If
        ' set_sabt_keshvar runs on both the found and the not-found path, but not after a rejected
        ' code.
        set_sabt_keshvar()
        ' Empty, zero, negative and non-numeric input all give Val below 1 and are cleared here.
        ' Clearing text that is already empty raises no further event, so this does not loop.
        If Val(TextboxX_fensaroAll1.Text) < 1 Then TextboxX_fensaroAll1.Clear() : Exit Sub

    End Sub

    ''' <summary>
    ''' The province is looked up by its code together with the country code held in box 10, not the
    ''' one being typed in box 1.
    ''' </summary>
    Private Sub TextboxX_fensaroAll4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll4.TextChanged
        dt = objDbfunctions.FunQry("SELECT name_ostan from p_ostan where code_ostan='" & Val(TextboxX_fensaroAll4.Text) & "' and code_keshvar='" & Val(TextboxX_fensaroAll10.Text) & "' ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            TextboxX_fensaroAll5.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            ' Same upper limit as for countries, using max_code_ostan(). The province is looked up
            ' under the country code in TextboxX_fensaroAll10.
            If Val(TextboxX_fensaroAll4.Text) > max_code_ostan() Then
                Pmsgbox.ShowMessage(1, "کد " & " " & max_code_ostan() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll4.Clear()
                TextboxX_fensaroAll4.Focus()
                Exit Sub
            End If
            ' Only the name box is cleared on a miss, because p_ostan supplies no other field
            ' here.
            TextboxX_fensaroAll5.Clear()
        End If
        set_sabt_ostan()
        If Val(TextboxX_fensaroAll4.Text) < 1 Then TextboxX_fensaroAll4.Clear() : Exit Sub

    End Sub

    ''' <summary>
    ''' The lookup uses the full three-part key from boxes 10, 11 and 6. Masafat passes through Val,
    ''' so a null or empty distance shows as 0.
    ''' </summary>
    Private Sub TextboxX_fensaroAll6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll6.TextChanged
        dt = objDbfunctions.FunQry("SELECT name_shahr,pish_shomare_shahr,Masafat from p_shahr where code_keshvar='" & Val(TextboxX_fensaroAll10.Text) & "' and code_ostan = '" & Val(TextboxX_fensaroAll11.Text) & "' and code_shahr = '" & Val(TextboxX_fensaroAll6.Text) & "' ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            TextboxX_fensaroAll8.Text = Trim(dt.Rows(0).Item(0).ToString)
            TextboxX_fensaroAll7.Text = Trim(dt.Rows(0).Item(1).ToString)
            TextboxX_fensaroAll13.Text = Val(dt.Rows(0).Item(2).ToString)
        Else
            ' When a code is rejected, box 13 is emptied separately because it is filled by
            ' assignment rather than by Clear.
            If Val(TextboxX_fensaroAll6.Text) > max_code_shahr() Then
                Pmsgbox.ShowMessage(1, "کد " & " " & max_code_shahr() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll6.Clear()
                TextboxX_fensaroAll6.Focus()
                TextboxX_fensaroAll13.Text = ""
                Exit Sub
            End If
            TextboxX_fensaroAll13.Text = ""
            TextboxX_fensaroAll8.Clear()
            TextboxX_fensaroAll7.Clear()
        End If
        ' set_sabt_shahr runs only after a code has been accepted or found.
        set_sabt_shahr()
        If Val(TextboxX_fensaroAll6.Text) < 1 Then TextboxX_fensaroAll6.Clear() : Exit Sub

    End Sub

    ''' <summary>
    ''' Each of the three checks runs on its own, so one message can appear for every disabled code
    ''' box. Any one of them is enough to cancel closing.
    ''' </summary>
    Private Sub Form_Shahr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextboxX_fensaroAll1.Enabled = False Then Pmsgbox.ShowMessage(1, "کد" & " " & TextboxX_fensaroAll1.Text & " " & "ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : e.Cancel = True

        If TextboxX_fensaroAll4.Enabled = False Then Pmsgbox.ShowMessage(1, "کد" & " " & TextboxX_fensaroAll4.Text & " " & "ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : e.Cancel = True
        If TextboxX_fensaroAll6.Enabled = False Then Pmsgbox.ShowMessage(1, "کد" & " " & TextboxX_fensaroAll6.Text & " " & "ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : e.Cancel = True


    End Sub

    Private Sub Form_Shahr_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F10 is marked as handled and matches no case below, so it has no further effect on the
        ' form.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True

        End If

        Select Case e.KeyCode
            Case Keys.F2
                ' F2 does nothing while the New button is disabled. Focus then goes to
                ' TextboxX_fensaroAll7 if TextboxX_fensaroAll11 already holds text.
                If NewToolStripButton.Enabled = False Then Exit Sub
                ' reset repeats the NewToolStripButton check, so calling it directly is also
                ' blocked while New is disabled.
                reset()
                If TextboxX_fensaroAll11.Text <> "" Then TextboxX_fensaroAll7.Focus() Else TextboxX_fensaroAll11.Focus()
            Case Keys.F4
                ' Each action routine checks its own toolbar button before acting, so the function
                ' keys follow the same availability as the toolbar.
                sabt()
            Case Keys.F8
                edit()
            Case Keys.F5
                delete()
        End Select
    End Sub

    ''' <summary>
    ''' The form opens on the first tab with its fields reset.
    ''' </summary>
    Private Sub Frm_Shahr_a_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabControl1.SelectedTab = TabItem1
        reset_keshvar()

        ' One style object is shared by all three grids, so a later change to it alters the
        ' alternating rows of all three grids.
        Dim NewcellStyle As New DataGridViewCellStyle

        NewcellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = NewcellStyle
        DataGridView2.AlternatingRowsDefaultCellStyle = NewcellStyle
        DataGridView3.AlternatingRowsDefaultCellStyle = NewcellStyle
    End Sub

    ''' <summary>
    ''' Tabs are told apart by Name. Any tab other than TabItem1 or TabItem2 falls through to the
    ''' p_shahr branch.
    ''' </summary>
    Private Sub reset()
        If NewToolStripButton.Enabled = False Then Exit Sub

        If TabControl1.SelectedTab.Name = TabItem1.Name Then 'keshvar
            reset_keshvar()
        ElseIf TabControl1.SelectedTab.Name = TabItem2.Name Then 'ostan
            reset_ostan()

        Else 'shar
            reset_shahr()

        End If

    End Sub

    ''' <summary>
    ''' Saving is dispatched by tab, like reset, and does nothing while the Save button is disabled.
    ''' </summary>
    Private Sub sabt()
        If SaveToolStripButton.Enabled = False Then Exit Sub

        If TabControl1.SelectedTab.Name = TabItem1.Name Then 'keshvar
            sabt_keshvar()
        ElseIf TabControl1.SelectedTab.Name = TabItem2.Name Then 'ostan
            sabt_ostan()

        Else 'shar
            sabt_shahr()

        End If
    End Sub

    ''' <summary>
    ''' Deleting is dispatched the same way and is skipped while the Delete button is disabled. Any
    ''' unmatched tab deletes from the p_shahr side.
    ''' </summary>
    Private Sub delete()
        If DeleteToolStripButton.Enabled = False Then Exit Sub

        If TabControl1.SelectedTab.Name = TabItem1.Name Then 'keshvar
            delete_keshvar()
        ElseIf TabControl1.SelectedTab.Name = TabItem2.Name Then 'ostan
            delete_ostan()

        Else 'shar
            delete_shahr()

        End If

    End Sub

End Class
