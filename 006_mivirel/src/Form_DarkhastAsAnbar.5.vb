' Looks up the code typed into t5 against the hasab_moein rows for the current codesalmali, shows
' the matching row's third column in t6 and keeps its two code parts in Code1M and Code2M. The key
' handler on t5 lets the user advance only while t6 is filled, so a non-empty t6 is the sign that
' the lookup found a row. A toolbar button opens Form_zamayemD1 for the record in TextBox1, but
' only when TextBox10 holds a value other than "-1".
Imports System.Data.SqlClient

Partial Public Class Form_DarkhastAsAnbar
    Inherits System.Windows.Forms.Form

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        If Trim(t5.Text) = "0" Then t5.Clear()
        ' Reset both codes so they stay 0 unless a row matches below.
        Code1M = 0
        Code2M = 0
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        Dim find As Integer = 0
        Dim i As Integer
        Dim radif As Integer
        For i = 0 To ds.Tables("hasab_moein").Rows.Count - 1
            ' The first two columns are joined and then compared, so "12" and "34" match an input
            ' of "1234". The loop does not stop at a match, so the last matching row wins.
            If Trim(Trim(ds.Tables("hasab_moein").Rows(i).Item(0).ToString) + Trim(ds.Tables("hasab_moein").Rows(i).Item(1).ToString)) = Trim(t5.Text) Then
                find = 1
                radif = i
            End If
        Next
        If find = 0 Then
            t6.Text = ""
        Else
            t6.Text = Trim(ds.Tables("hasab_moein").Rows(radif).Item(2).ToString)
            Code1M = Val(ds.Tables("hasab_moein").Rows(radif).Item(0).ToString)
            Code2M = Val(ds.Tables("hasab_moein").Rows(radif).Item(1).ToString)

        End If
        ds = Nothing
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown


        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = t3
            t3.SelectAll()
        End If

        If e.KeyCode = Keys.F1 Then
            ' The noe value must be set before the dialog opens.
            Form_entakhab_hasab_a.noe = 100002
            Form_entakhab_hasab_a.ShowDialog()


        End If

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(t6.Text) <> "" Then
            TextBox15.Focus()
        End If
        ' On a failed lookup, clearing t5 fires TextChanged again, which empties t6.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(t6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "مصرف کننده موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t5.Clear()
        End If

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If Trim(TextBox10.Text) <> "" And Trim(TextBox10.Text) <> "-1" Then

            Form_zamayemD1.code_sform = Val(TextBox1.Text)
            Form_zamayemD1.Noe = "3"
            Form_zamayemD1.ShowDialog()
            Form_zamayemD1.Dispose()

            ' The shared fields are reset after the dialog closes.
            Form_zamayemD1.code_sform = "0"
            Form_zamayemD1.Noe = "0"

        Else
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

End Class
