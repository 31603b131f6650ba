' Menu and bubble-button handlers of the main form, each opening another form as a modal dialog.
' Most of them first check that a financial year is selected, by testing that the text of
' ToolStripTextBox5 from its eleventh character on is not blank. Several also stop unless TestShow
' returns True for a section and item pair. The menu path to the accounting voucher form adds a
' stored-value check against the sharcat table when NoeMali is 3. Option Compare Text makes the
' string comparisons in this file case-insensitive.
Option Compare Text

Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Janus.Windows.UI.Tab

Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    Private Sub مشخصاتشرکتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مشخصاتشرکتToolStripMenuItem.Click
        Try
            ' Releases the previous instance before a new one is made. Any exception, such as a
            ' NullReferenceException when the field is Nothing, is ignored.
            SFrm_Tarif_Deh_a.Dispose()
        Catch ex As Exception

        End Try
        Try
            ' A new form on each click means the dialog never reuses state from an earlier
            ' opening.
            SFrm_Tarif_Deh_a = New Form_Tarif_Deh
            SFrm_Tarif_Deh_a.ShowDialog()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        Try
            ' Runs only after the modal dialog has closed; any failure here is ignored.
            Form_Tanzimat1.db_m_show()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub تعToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعToolStripMenuItem.Click
        Dim DA As Boolean
        DA = TestShow("اطلاعات پایه", "تنظیمات")
        If DA = False Then Exit Sub
        ' Mid returns "" when the text has fewer than 11 characters. For example, a 10-character
        ' text, or one whose characters from position 11 on are only spaces, counts as no year
        ' selected.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            Form_Tanzimat1.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' once the call returns.
            Form_Tanzimat1.Dispose()
        End If
    End Sub

    Private Sub تعیینسطححسابهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Carries only the year check; no dialog is opened when it passes.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else

        End If
    End Sub

    Private Sub تعریفحسابهایشناورToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابهایشناورToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            ' The floating accounts are the related-account groups (groh_vabaste, zirgroh_vabaste),
            ' which Form_tarif_hasab_Vabaste defines; Form_Tarife_Shenavar is its older layout.
            Form_tarif_hasab_Vabaste.sal = set_data.id_salmali
            Form_tarif_hasab_Vabaste.ShowDialog()
        End If
    End Sub

    Private Sub تعریفشرحهایثابتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفشرحهایثابتToolStripMenuItem.Click
        Dim DA As Boolean
        DA = TestShow("اطلاعات پایه", "تعریف شرح ثابت")
        If DA = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            Form_Tarif_Sharh1.ShowDialog()
        End If
    End Sub

    Private Sub BubbleButton7_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton7.Click
        Dim DA As Boolean
        ' Same gates as the menu voucher path except the NoeMali check, which this button skips.
        DA = TestShow("ثبت اسناد", "سند حسابداری")
        If DA = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            Form_sanad_ha1a.ShowDialog()
        End If
    End Sub

    Private Sub BubbleButton4_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton4.Click
        ' Opens with no year check and no TestShow gate.
        Form_ٍErsal.ShowDialog()
    End Sub

    Private Sub سندحسابداریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles سندحسابداریToolStripMenuItem.Click

        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            If NoeMali = 3 Then
                Dim dt_mali As New DataTable
                Dim dt_update_shar As New DataTable
                ' Reads the two stored columns; the check that follows only takes the shortcut
                ' when exactly one row comes back.
                dt_update_shar = objDbfunctions.FunQry("select sal,count from sharcat", ClsFunction.DataType.DataTable)
                If dt_update_shar.Rows.Count < 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدینک با شرکت پارس نمونه تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                If dt_update_shar.Rows.Count = 1 Then
                    ' Both columns must hold byte arrays, decoded here as UTF-8 text; DBNull or
                    ' another type makes the CType throw.
                    t_d_s.Text = System.Text.Encoding.UTF8.GetString(CType(dt_update_shar.Rows(0).Item(0), Byte())).ToString
                    t_d_t.Text = System.Text.Encoding.UTF8.GetString(CType(dt_update_shar.Rows(0).Item(1), Byte())).ToString
                    ' Val gives 0 for text that is not numeric, so only values that both decrypt
                    ' to 1 jump straight to the dialog. Every other outcome goes on to the year
                    ' lookup.
                    If Val(Encryptor.DecryptText(Trim(t_d_s.Text), "ENCRYPTION_KEY_PLACEHOLDER")) = 1 And Val(Encryptor.DecryptText(Trim(t_d_t.Text), "ENCRYPTION_KEY_PLACEHOLDER")) = 1 Then
                        GoTo view_sanad
                    End If
                End If

                ' Finds the start and end of the year whose code is Val of TextBox5 and whose
                ' company fields match set_data. Single quotes are doubled so the values stay
                ' inside their SQL literals.
                dt_mali = objDbfunctions.FunQry("select shoro,payan from sal_mali where code=" & Val(Trim(TextBox5.Text)) & " and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
                ' If no such year is found, the sharcat check is skipped and control falls through
                ' to the dialog.
                If dt_mali.Rows.Count > 0 Then

                    Dim dt_update_shar1 As New DataTable
                    Dim da_update_shar As New SqlClient.SqlDataAdapter("select sal from sharcat  where sal=@sal " _
                                                                       , Fensaro.set_data.con)
                    ' Takes the first four characters of the start value, so "1402/01/01" gives
                    ' "1402", then encrypts it and sends it as UTF-8 bytes. A row is found only if
                    ' EncryptText returns the same output for the same input as when sal was
                    ' stored.
                    da_update_shar.SelectCommand.Parameters.AddWithValue("@sal", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(Mid(Trim(dt_mali.Rows(0).Item(0).ToString), 1, 4), "ENCRYPTION_KEY_PLACEHOLDER")))
                    ' A failed query is ignored and leaves the table empty, which the next check
                    ' treats as no match.
                    Try
                        da_update_shar.Fill(dt_update_shar1)
                    Catch ex As Exception

                    End Try

                    If dt_update_shar1.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدینک با شرکت پارس نمونه تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If

            End If
' Reached both by the GoTo shortcut and by falling through once the checks pass, or when NoeMali
' is not 3.
view_sanad:
            Form_sanad_ha1a.ShowDialog()

        End If
    End Sub

    Private Sub exit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exit1.Click
        ' Closing the main form raises its FormClosing and FormClosed events.
        Me.Close()
    End Sub

    Private Sub Form_Main_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed


    End Sub


    Public Sub DisableCloseButton(ByVal hwnd As IntPtr)


    End Sub


End Class
