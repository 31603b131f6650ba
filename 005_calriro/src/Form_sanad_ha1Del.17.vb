' Works the data grid of a form whose rows carry account codes in columns 7 to 10, an amount in
' column 5 and a flag in column 12, and opens other dialogs from the selected row. Menu handlers
' check that a cell is selected, then pick a ledger, check-details or check-printing dialog from
' the row's codes and pass values through shared fields such as chek, tager_shomare, m and k.
' Edits in the numeric columns are limited to digits, an amount textbox is regrouped with
' thousands separators, and TestTankhah matches a row against a stored pish_farz code setting.
' Option Compare Text makes this file's string comparisons case-insensitive.
Option Compare Text
#Region " Imports "
Imports System.Runtime.InteropServices
Imports System.Data
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
#End Region

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        print(1)

    End Sub
    ''' <summary>
    ''' Opens a ledger dialog chosen by how deep the row's codes go: with columns 7 to 10 at 1,2,3,5
    ''' Form_Daftare_Tafsili opens, with 1,2,3,0 Form_Daftare_Moen opens, and with 1,0,3,5 neither
    ''' opens. Val reads only the leading number, so a non-numeric cell counts as 0. Nothing opens
    ''' while Form_Show_Dafater is visible.
    ''' </summary>
    Private Sub دفترحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible Then Exit Sub

        If DataGridView1.Rows.Count > 0 Then
            Try
                ' If there is no current cell, reading Selected throws, and the Catch shows the
                ' same selection message, so both paths stop before CurrentRow is read.
                If Not DataGridView1.CurrentCell.Selected Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 Then
                If Not Form_Daftare_Tafsili.Visible Then
                    Form_Daftare_Tafsili.ShowDialog()
                End If
            End If
            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) < 1 Then
                If Not Form_Daftare_Moen.Visible Then
                    Form_Daftare_Moen.ShowDialog()
                End If
            End If

        End If
    End Sub


    ''' <summary>
    ''' Opens Form_Daftare_Vabaste1 for rows whose column 2 is positive, passing a flag through its
    ''' Tag.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible Then Exit Sub

        If DataGridView1.Rows.Count > 0 Then
            Try
                If Not DataGridView1.CurrentCell.Selected Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            If Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) > 0 Then
                If Not Form_Daftare_Vabaste1.Visible Then
                    ' And binds tighter than Or, and the outer test already needs NoeMali = 3, so
                    ' the NoeMali <> 3 branch can never hold. In effect Tag is "1" only when
                    ' NoeMali is 3 and column 7 is 7; NoeMali 3 with column 7 at 8 gives "0".
                    If (NoeMali = 3 And (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 7 And NoeMali = 3 Or Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 8 And NoeMali <> 3)) Then
                        Form_Daftare_Vabaste1.Tag = "1"
                    Else
                        Form_Daftare_Vabaste1.Tag = "0"
                    End If
                    Form_Daftare_Vabaste1.ShowDialog()
                    ' Tag is reset once the modal dialog closes, so a later opening from elsewhere
                    ' sees "0" unless it sets Tag itself.
                    Form_Daftare_Vabaste1.Tag = "0"
                End If
            End If
        End If
    End Sub
    Private Sub بودجهمصوبToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_Sabte_Budge.ShowDialog()
    End Sub
    Private Sub متممبودجهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_Motamem_Budge.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the check-details dialog only when the grid has rows, sh is true, a cell is selected,
    ''' column 5 is above zero, TestShartBank passes and column 10 is positive.
    ''' </summary>
    Private Sub مشخصاتچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataGridView1.Rows.Count <= 0 Then Exit Sub
        If Not sh Then Exit Sub

        Try
            If Not DataGridView1.CurrentCell.Selected Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Try
            ' A column 12 value that cannot convert to Boolean, such as DBNull, throws, and chek
            ' falls back to False.
            chek = DataGridView1.CurrentRow.Cells(12).Value
        Catch ex As Exception
            chek = False
        End Try
        ' Once CheckBox2 is ticked, rows with the column 12 flag off are skipped.
        If chek = False And CheckBox2.Checked = True Then Exit Sub

        ' Any exception in this block is swallowed, so a non-numeric amount that makes CDec throw
        ' just leaves the dialog unopened.
        Try
            If CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0 And TestShartBank() And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 Then
                ' tager_shomare, m and k are set before the modal dialog and tager_shomare is
                ' cleared after it, so these shared fields carry this row's position only while
                ' Form_moshakhasat_chek1a is open.
                tager_shomare = 1
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Form_moshakhasat_chek1a.ShowDialog()
                tager_shomare = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Callers must check the selection first, since this reads CurrentRow directly. It acts only
    ''' for rows with a positive column 5 amount and chek true, and fills the print dialog only when
    ''' moror_dasta_chek has a check record for this row's four codes in the current salmali and
    ''' code_a/code_sh/code_b/code_da/code_dy context.
    ''' </summary>
    Sub ChapChek()
        Try
            chek = DataGridView1.CurrentRow.Cells(12).Value
        Catch ex As Exception
            chek = False
        End Try
        If CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0 And chek Then
            ' The codes pass through Val before being joined into the SQL text, so a cell holding
            ' "12abc" is matched as 12.
            Dim dtab As DataTable = objDbfunctions.FunQry(" SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'  and  code_kb ='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "'and code_mb ='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and  code_tb ='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "'  and   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Form_ChapChek1a.code_g = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                Form_ChapChek1a.code_k = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Form_ChapChek1a.code_m = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_ChapChek1a.code_t = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                ' code_t2 comes from column 15, outside the 7 to 10 code block used for the query.
                Form_ChapChek1a.code_t2 = Val(DataGridView1.CurrentRow.Cells(15).Value.ToString)
                Form_ChapChek1a.TextBox1.Text = ""
                Form_ChapChek1a.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                ' TextBox2 is read from the first row of dtab2, so dtab2 must already hold a row.
                ' Item 7 is used when item 8 is blank and item 9 otherwise.
                If Trim(dtab2.Rows(0).Item(8).ToString) = "" Then
                    Form_ChapChek1a.TextBox2.Text = Trim(dtab2.Rows(0).Item(7).ToString)
                Else
                    Form_ChapChek1a.TextBox2.Text = Trim(dtab2.Rows(0).Item(9).ToString)
                End If

                Form_ChapChek1a.ShowDialog()
                ' Disposing the VB default instance makes the next reference to Form_ChapChek1a
                ' build a new form, so no fields from this print carry over.
                Form_ChapChek1a.Dispose()
            End If
        End If
    End Sub
    Private Sub چاپچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Check printing requires CheckBox2 to be ticked. If it is not, the message names the
        ' number in TextBox1 and the handler stops.
        If CheckBox2.Checked = False Then Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly) : Exit Sub
        If DataGridView1.Rows.Count > 0 And sh Then
            Try
                If Not DataGridView1.CurrentCell.Selected Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            ChapChek()
        End If
    End Sub
    Private Sub تعریفدستهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The menu entry on Form_Main_mali_a1 must be enabled as well as sh being true, so this
        ' handler follows the main menu's enabled state.
        If sh And Form_Main_mali_a1.تعریفدستهچکToolStripMenuItem.Enabled = True Then
            Form_Tarife_Daste_Chek.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' KeyPress filter on the grid's editing control. In columns 1, 2, 4 and 5, and in column 6
    ''' when the row's column 12 flag is set, it lets through only Enter (13), Backspace (8) and
    ''' digits. Setting e.Handled drops any other key, so "7" is typed but "," is not.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Try
            ' chek is read again on each key press, so turning the row's flag on or off changes
            ' column 6's filtering straight away.
            chek = DataGridView1.CurrentRow.Cells(12).Value
        Catch ex As Exception
            chek = False
        End Try
        If (DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 1 Or (DataGridView1.CurrentCell.ColumnIndex = 6 And chek = True) Or _
                DataGridView1.CurrentCell.ColumnIndex = 2) Then
            Dim istext As Integer
            If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 8 Or IsNumeric(e.KeyChar) = True Then
                istext = 0
            Else
                istext = 1
            End If

            If istext = 1 Then
                e.Handled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' The grid reuses editing controls from cell to cell, so the filter is attached when editing
    ''' starts in one of the qualifying columns and detached in the others. This column test must
    ''' match the one in validatecell.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        Try
            chek = DataGridView1.CurrentRow.Cells(12).Value
        Catch ex As Exception
            chek = False
        End Try
        If (DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 1 Or (DataGridView1.CurrentCell.ColumnIndex = 6 And chek = True) Or _
                DataGridView1.CurrentCell.ColumnIndex = 2) Then
            ' Removing before adding keeps a reused control to one validatecell subscription, so
            ' each key is checked once.
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell

        Else

            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
        End If
    End Sub


    Private Sub DataGridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress
        ' Pressing Escape (character 27) in the grid calls db_show.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Escape Then
            db_show()
        End If
    End Sub


    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        ' Commas are stripped before the numeric test, so text that is already grouped, such as
        ' "1,234", is still accepted and regrouped.
        If Not IsNumeric(Replace(TextBoxX2.Text, ",", "")) Then Exit Sub
        ' Typing "1234567" becomes "1,234,567". Because every digit is optional in this pattern, a
        ' value of 0 formats to an empty string.
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret, so it is put back at the end for further typing.
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub

    ''' <summary>
    ''' Returns True when grid row i matches the first pish_farz setting row, which has r = 9 when
    ''' NoeMali is 3 and r = 10 otherwise, for the current salmali and code context. If there is no
    ''' setting row, the result is False.
    ''' </summary>
    Private Function TestTankhah(ByVal i As Integer) As Boolean
        Dim result As Boolean = False
        Dim DTab As New DataTable
        If NoeMali = 3 Then
            DTab = objDbfunctions.FunQry("select * from pish_farz where r='9' and salmali='" & id_salmali & "' and code_a='" & code_a & "'   and code_b='" & code_b & "'   and code_da='" & code_da & "'   and code_dy='" & code_dy & "'    and code_sh='" & code_sh & "'   ", ClsFunction.DataType.DataTable)
        Else
            DTab = objDbfunctions.FunQry("select * from pish_farz where r='10' and salmali='" & id_salmali & "' and code_a='" & code_a & "'   and code_b='" & code_b & "'   and code_da='" & code_da & "'   and code_dy='" & code_dy & "'    and code_sh='" & code_sh & "'   ", ClsFunction.DataType.DataTable)
        End If
        If DTab.Rows.Count > 0 Then
            ' How deep the match goes depends on the setting: code_m of "0" compares only code_g
            ' and code_k, code_t of "0" adds code_m, and otherwise all four codes must match
            ' columns 7 to 10.
            If DTab.Rows(0).Item("code_m").ToString.Trim = "0" Then
                ' These comparisons are trimmed text, not numbers, so a stored "07" does not match
                ' a cell holding "7".
                If DTab.Rows(0).Item("code_g").ToString.Trim = DataGridView1.Rows(i).Cells(7).Value.ToString.Trim And DTab.Rows(0).Item("code_k").ToString.Trim = DataGridView1.Rows(i).Cells(8).Value.ToString.Trim Then
                    result = True
                End If
            ElseIf DTab.Rows(0).Item("code_t").ToString.Trim = "0" Then
                If DTab.Rows(0).Item("code_g").ToString.Trim = DataGridView1.Rows(i).Cells(7).Value.ToString.Trim And DTab.Rows(0).Item("code_k").ToString.Trim = DataGridView1.Rows(i).Cells(8).Value.ToString.Trim And DTab.Rows(0).Item("code_m").ToString.Trim = DataGridView1.Rows(i).Cells(9).Value.ToString.Trim Then
                    result = True
                End If
            Else
                If DTab.Rows(0).Item("code_g").ToString.Trim = DataGridView1.Rows(i).Cells(7).Value.ToString.Trim And DTab.Rows(0).Item("code_k").ToString.Trim = DataGridView1.Rows(i).Cells(8).Value.ToString.Trim And DTab.Rows(0).Item("code_m").ToString.Trim = DataGridView1.Rows(i).Cells(9).Value.ToString.Trim _
                    And DTab.Rows(0).Item("code_t").ToString.Trim = DataGridView1.Rows(i).Cells(10).Value.ToString.Trim Then
                    result = True
                End If
            End If
        End If
        Return result
    End Function
End Class
