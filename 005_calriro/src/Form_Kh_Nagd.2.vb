' Handles a form's toolbar, grid and text-box events: a check before opening a filter dialog,
' closing, copying current-row values into shared fields before an edit, keeping two grids
' scrolled together, and reformatting typed text into slash-separated or comma-grouped numbers.
' Option Compare Text makes this file's string comparisons case-insensitive. max_code computes the
' next code from the database.
Option Compare Text

Imports calriro.modGhanon
Imports calriro.modPublic
Imports System.Data.SqlClient
Imports calriro.chekad_Class_Form
Imports calriro.chekad_Class_Report
Imports Janus.Windows.GridEX
Imports Fensaro
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form
#Region "Traz"

    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click
        ' When test_shabake returns False, a message built from t1's text and namekarbar is shown,
        ' focus goes back to t1, and the filter dialog is not opened.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        Form_Kh_Nagd_Filter.ShowDialog()
        ' Disposing after the modal dialog closes means the next access to the default instance
        ' creates a fresh form.
        Form_Kh_Nagd_Filter.Dispose()
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub


    Private Sub DataGridView1_CellBeginEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            ' If there is no current row, or cell 8 cannot be converted, tikchek falls back to
            ' False.
            tikchek = DataGridView1.CurrentRow.Cells(8).Value
        Catch ex As Exception
            tikchek = False
        End Try
        Try
            ' These run in one Try, so an exception on any cell skips the rest, and those fields
            ' keep their earlier values.
            code_hbr = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            name_br = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
            codegbr = Val(DataGridView1.CurrentRow.Cells(37).Value.ToString)
            codekbr = Val(DataGridView1.CurrentRow.Cells(38).Value.ToString)
            codembr = Val(DataGridView1.CurrentRow.Cells(39).Value.ToString)
            codetbr = Val(DataGridView1.CurrentRow.Cells(40).Value.ToString)
            codet2br = Val(DataGridView1.CurrentRow.Cells(41).Value.ToString)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        DataGridView11.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

    Private Sub t3_TextChanged(sender As System.Object, e As System.EventArgs) Handles t3.TextChanged

        ' A lone "0" is cleared, so it counts as empty.
        If Trim(t3.Text) = "0" Then t3.Clear()
        If Val(t3.Text) > 0 Then
            ' Setting the other index first makes the final assignment a real change even when c1
            ' already held it.
            c1.SelectedIndex = 0
            c1.SelectedIndex = 1
            c1.Enabled = False
            DataGridView1.Columns(6).ReadOnly = True
            DataGridView1.Columns(7).ReadOnly = True
        Else
            c1.SelectedIndex = 1
            c1.SelectedIndex = 0
            c1.Enabled = True
            DataGridView1.Columns(6).ReadOnly = False
            DataGridView1.Columns(7).ReadOnly = True
        End If
        set_sabt()
    End Sub

    Private Sub t2_TextChanged(sender As System.Object, e As System.EventArgs) Handles t2.TextChanged
        ' Slashes are stripped before re-formatting, so repeated TextChanged passes give the same
        ' string; for example "12345678" becomes "1234/56/78".
        t2.Text = Format(Val(Replace(t2.Text, "/", "")), "####/##/##")

        ' Assigning Text moves the caret, so it is put back at the end.
        t2.SelectionStart = Len(t2.Text)
    End Sub

    Private Sub t1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress
        ' When all the text is selected and a digit is typed, the box is cleared so the digit
        ' replaces it.
        If Trim(t1.SelectedText) = Trim(t1.Text) And IsNumeric(e.KeyChar) = True = True Then
            t1.Clear()
        End If
        ' Any key other than a digit or backspace (Chr(8)) is swallowed.
        If IsNumeric(e.KeyChar) = False And Not e.KeyChar = Chr(8) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub t7_TextChanged(sender As System.Object, e As System.EventArgs) Handles t7.TextChanged
        ' Commas are stripped and re-grouped; for example "1234567" becomes "1,234,567".
        t7.Text = Format(Val(Replace(t7.Text, ",", "")), "###,###,###,###,###,###")

        t7.SelectionStart = Len(t7.Text)
        ' r1 and r2 stay disabled while either this amount or t3 is positive.
        If Val(Replace(t7.Text, ",", "")) > 0 Or Val(t3.Text) > 0 Then
            r1.Enabled = False
            r2.Enabled = False
        ElseIf Val(Replace(t7.Text, ",", "")) = 0 Then
            r1.Enabled = True
            r2.Enabled = True
        End If
    End Sub

    Private Function max_code() As Integer
        Dim dtmax As New Data.DataTable
        ' Scoped to the current salmali and the five set_data keys, whose values are concatenated
        ' into the SQL text.
        dtmax = objDbfunctions.FunQry("SELECT max(code) as [max] FROM  nagde_vagozari_daryafty1  where salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dtmax.Rows.Count > 0 Then
            ' MAX returns NULL when no rows match, and Val("") is 0, so the first code is 1.
            max_code = Val(dtmax.Rows(0).Item(0).ToString) + 1
        Else
            max_code = 1
        End If
    End Function

#End Region
#Region "designer"

#End Region
End Class
