' Records which grid row is the copy source for a later paste in a form that edits a document's
' line grid. The copy is allowed only if the permission check passes, a current cell is selected,
' CheckBox2 is unchecked and the row's column 11 is blank. The handlers share the copy_r and
' copy_code_s fields, and the rest of the file forwards the New button and a detail object to
' other routines.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    Private Sub کپیسطرToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") Then Exit Sub

        Try
            ' Commits any pending cell edit so the later cell reads see the typed value, and
            ' ignores any failure.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        ' Cleared first so that every rejected attempt leaves copy_r at -1 and copy_code_s at 0
        ' instead of an earlier row.
        copy_r = -1
        copy_code_s = 0
        If DataGridView1.Rows.Count > 0 Then
            Try
                ' CurrentCell can be Nothing, which throws here, so the Catch shows the same
                ' selection message.
                If Not (DataGridView1.CurrentCell.Selected) Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            If Not CheckBox2.Checked Then
                If Trim(Convert.ToString(DataGridView1.CurrentRow.Cells(11).Value)) <> "" Then
                    Pmsgbox.ShowMessage(1, " سطر مورد نظر قابل کپی نمی باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' Column 17 identifies the source row, and TextBox1 supplies the document number
                ' that goes with it.
                copy_r = DataGridView1.CurrentRow.Cells(17).Value
                copy_code_s = TextBox1.Text
                DataGridView1.CurrentRow.Selected = True
            Else
                ' When CheckBox2 is checked nothing is stored, so copy_r stays at -1.
                Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub


    Private Sub del_k()


    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    Private Sub ersalchekad(ByVal mysanad As Form_Main_mali_a1.MyDetailSanad)
        ' Passes the detail object through unchanged, with True as the second argument.
        Form_Main_mali_a1.ersalsamanekeshvar(mysanad, True)
    End Sub
End Class
