' Holds the save, un-save, print and help handlers for an opening-voucher form. Saving runs
' SaveToolStripButton_Click, which refuses if closing entries already exist for the fiscal year,
' then sabt, which validates the form and opens Form_sabt_sanad; sabt_k runs only if TextBoxX2
' then holds a positive number. Un-saving (b_sabt) deletes the voucher's rows from sanad2, sanad1
' and zamayem. Every query is limited to the same scope: id_salmali and the five code_a, code_sh,
' code_b, code_da and code_dy values. TextBoxX2 holding a voucher number is what marks the form as
' saved.
Option Compare Text
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class Form_sanad_aftatahe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared result table that SaveToolStripButton_Click overwrites for each of its two closing
    ''' checks.
    ''' </summary>
    Public dt1 As DataTable

    ''' <summary>
    ''' Runs its checks in order and stops at the first failure: the grid has rows, the voucher is
    ''' not yet numbered, the Shamsi date converts to a valid date, and the totals match.
    ''' </summary>
    Private Sub sabt()
        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBoxX2.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If IsDate(SFrm_salmali.ShamsiToMiladi(TextBoxX1.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.SelectAll()
            Exit Sub
        End If
        ' Trimmed text is compared, not numbers, so "100" and "100.0" count as unbalanced; an
        ' empty total is also rejected.
        If TextBoxX6.Text.Trim <> TextBoxX5.Text.Trim Or TextBoxX6.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "سند فوق تراز نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The dialog is modal, so TextBoxX2 is read only after it closes; a blank or non-numeric
        ' value gives Val 0, and sabt_k is skipped.
        Form_sabt_sanad.ShowDialog()
        If Val(TextBoxX2.Text) > 0 Then sabt_k()
    End Sub
    ''' <summary>
    ''' Blocks saving once temporary (noe=1 in sanad) or permanent (noe=2 in sanad1) closing rows
    ''' exist for this fiscal year and scope; F4 also comes through here, so the keyboard path gets
    ''' the same checks.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        dt1 = objDbfunctions.FunQry("select * from sanad where salmali=" & Trim(id_salmali) & " and noe=1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابهای موقت بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        dt1 = objDbfunctions.FunQry("select  code_s from  sanad1 where  (noe=2) AND salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابهای دائمی بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        sabt()
    End Sub
    ''' <summary>
    ''' Un-saves the current voucher after two guards and a Yes/No confirmation, then clears the
    ''' number and calls reset.
    ''' </summary>
    Private Sub b_sabt()
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As New DataTable
        ' Rows with id > 0 are reported to the user as the voucher being open by another user, and
        ' nothing is deleted.
        dt = objDbfunctions.FunQry("SELECT id FROM sanad1 where code_s=" & Val(TextBoxX2.Text) & " and   salmali='" & id_salmali & "' and id > 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " سند شماره " & TextBoxX2.Text & " توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' A voucher with sabt_m > 0 must be reversed before it can be un-saved.
        dt = objDbfunctions.FunQry("SELECT sabt_m FROM sanad1 where code_s=" & Val(TextBoxX2.Text) & " and   salmali='" & id_salmali & "' and sabt_m > 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " سند شماره " & TextBoxX2.Text & "ثبت شده است لطفا سند فوق را برگشت دهید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق برگشت ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                ' sanad2 must be cleared first: the next two deletes remove sanad1 and zamayem
                ' rows only when no sanad2 row with this code_s is left. Other sanad2 rows with
                ' the same number keep those rows in place.
                objDbfunctions.FunQry(" delete from sanad2 where code_s=" & Val(TextBoxX2.Text) & " and    salmali='" & id_salmali & "' and " & ClsFunction.toPersianSQL("noe_atf=N'سند افتتاحيه'") & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from sanad1 where code_s=" & Val(TextBoxX2.Text) & " and    salmali='" & id_salmali & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s not in ( select code_s from sanad2 where code_s=" & Val(TextBoxX2.Text) & " and    salmali='" & id_salmali & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from zamayem where code_s=" & Val(TextBoxX2.Text) & " and    salmali='" & id_salmali & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s not in ( select code_s from sanad2 where code_s=" & Val(TextBoxX2.Text) & " and    salmali='" & id_salmali & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", ClsFunction.DataType.DataTable)
                ' Clearing the number marks the form as unsaved again, so sabt will accept it next
                ' time.
                TextBoxX2.Text = ""
                reset()
            End If
        End If
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        b_sabt()
    End Sub

    ''' <summary>
    ''' Shows the name for the code in TextBoxX3; any failure, including an empty result, leaves
    ''' TextBoxX4 blank.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        Try
            TextBoxX4.Text = Trim(objDbfunctions.FunQry(" select name from sal_mali where code=" & Val(TextBoxX3.Text) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.[string]).ToString)
        Catch ex As Exception
            TextBoxX4.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Prints only a saved voucher. The report is filtered to sh_atf = 3 within the current fiscal
    ''' year and scope, and the header parameters come from shared values.
    ''' </summary>
    Private Sub print()
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim rpt As New sanade_eftetahieh
        seting(rpt)
        rpt.SetParameterValue("tarikh", date_roze)
        rpt.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
        rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        rpt.SetParameterValue("name_sh", name_shercat)
        rpt.RecordSelectionFormula = "{sanad.salmali}=" & id_salmali & " and {sanad.sh_atf} = 3 and {sanad.code_a}='" & code_a & "' and {sanad.code_sh}='" & code_sh & "' and {sanad.code_b}='" & code_b & "' and {sanad.code_da}='" & code_da & "' and {sanad.code_dy}='" & code_dy & "'"
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
    End Sub
    ''' <summary>
    ''' One handler for several controls: F4 saves through the same checks as the Save button, F8
    ''' un-saves, and F6 prints.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, TextBoxX1.KeyUp, BindingNavigator1.KeyUp, TextBoxX2.KeyUp, ButtonX3.KeyUp, ButtonX1.KeyUp
        If e.KeyCode = Keys.F4 Then
            SaveToolStripButton_Click(sender, EventArgs.Empty)
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub
    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        ' Slashes are stripped and the digits are regrouped as year/month/day; for example, typing
        ' 14020101 gives Val 14020101, formatted as 1402/01/01. Setting Text raises this event
        ' again, but the second pass gives the same string.
        TextBoxX1.Text = Format(Val(Replace(TextBoxX1.Text, "/", "")), "####/##/##")
        ' Keeps the caret at the end, so typing continues after the reformatted text.
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    ''' <summary>
    ''' Enter on ButtonX1 moves focus to the navigator and selects ToolStripButton3.
    ''' </summary>
    Private Sub ButtonX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonX1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' NoeMali = 3 opens a page under Form_Main_mali_a1.Helpe_Name; any other value opens a
            ' fixed page under buffer. Errors from Process.Start are ignored.
            If NoeMali = 3 Then
                System.Diagnostics.Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page372.htm")
            Else
                System.Diagnostics.Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page638.htm")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
