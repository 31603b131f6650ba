' Collects filter criteria for a record list and turns them into a SQL condition fragment in the
' public field s. An item code typed into t1 is checked against the kala rows for codesalmali, and
' the matching row's third column is shown in t2. The quantity and amount boxes t4 to t6 reformat
' themselves with thousands separators as the user types. Enter and Down move focus forward
' through t1, t3, t4, t5 and t6 to the toolbar button, and Up moves back. The toolbar button or F9
' runs nomayesh, which builds s, calls Form_mojode_aval_dorea_r1.db_show and closes the form.
Imports System.Data.SqlClient

Public Class Form_filter_Mojodiavaldorea
    Private con As New SqlClient.SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' Every clause starts with " and ", so s can only be appended after an existing condition.
    ''' </summary>
    Public s As String

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        ' For example, typing "12345" gives Val 12345, which is shown as "12,345". Setting Text
        ' raises TextChanged again, but the second pass gives the same text. A zero value formats
        ' to an empty string, because the pattern uses only #. The caret is then moved to the end.
        t4.Text = Format(Val(Replace(t4.Text, ",", "")), "###,###,###,###,###,###")
        t4.SelectionStart = Len(t4.Text)
    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        t5.Text = Format(Val(Replace(t5.Text, ",", "")), "###,###,###,###,###,###")
        t5.SelectionStart = Len(t5.Text)
    End Sub

    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        t6.Text = Format(Val(Replace(t6.Text, ",", "")), "###,###,###,###,###,###")
        t6.SelectionStart = Len(t6.Text)
    End Sub

    Private Sub t1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress
        ' Only digits and backspace (Chr(8)) get through; any other key is replaced by Chr(0) and
        ' dropped.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Chr(8) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Dim kk, index, kbehesab, tedad As Integer
        Dim da As New SqlClient.SqlDataAdapter
        Dim kalaha As New DataSet

        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        ' The whole kala table for the current codesalmali is read again on every text change.
        da.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text


        da.Fill(kalaha, "kala")
        kbehesab = 0
        tedad = 0
        For kk = 0 To kalaha.Tables("kala").Rows.Count - 1
            ' A row matches when its first two columns, trimmed and joined, equal t1. For example,
            ' "12" and "345" match "12345". If several rows match, index keeps the last one.
            If Trim(Trim(kalaha.Tables("kala").Rows(kk).Item(0).ToString) & Trim(kalaha.Tables("kala").Rows(kk).Item(1).ToString)) = Trim(t1.Text) Then
                kbehesab = 1
                index = kk
                tedad = tedad + 1
            End If
        Next
        ' With no match, t2 is cleared, and nomayesh then leaves out the code_k clause.
        If kbehesab = 0 Then
            t2.Text = ""
        Else
            t2.Text = Trim(kalaha.Tables("kala").Rows(index).Item(2).ToString)
        End If
        kalaha = Nothing
    End Sub

    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t3.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_select_kalaa.ShowDialog()
        End If
    End Sub

    Private Sub t3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t4.Focus()
        End If
    End Sub
    Private Sub t4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then
            t3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t5.Focus()
        End If
    End Sub
    Private Sub t5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t6.Focus()
        End If
    End Sub

    Private Sub t6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then
            t5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ToolStripButton3.Select()
        End If
    End Sub
    Private Sub nomayesh()
        s = ""
        ' The code_k clause is added only when t2 is filled, which means t1 matched a row. Single
        ' quotes are doubled so they stay inside the SQL literal.
        If Not t2.Text.Trim = "" Then s = s + " and code_k='" + t1.Text.Replace("'", "''") + "'  "
        If Not t3.Text.Trim = "" Then s = s + " and vahad like N'%" + t3.Text.Replace("'", "''") + "%'  "
        ' Both ASCII and Arabic commas are stripped before Val, so "1,500" becomes tadad='1500'.
        If Not t4.Text.Trim = "" Then s = s + " and tadad='" + CStr(Val(t4.Text.Replace(",", "").Replace("،", ""))) + "'  "
        If Not t5.Text.Trim = "" Then s = s + " and mablag_v='" + CStr(Val(t5.Text.Replace(",", "").Replace("،", ""))) + "'  "
        If Not t6.Text.Trim = "" Then s = s + " and mablag_k='" + CStr(Val(t6.Text.Replace(",", "").Replace("،", ""))) + "'  "
        ' s is fully built before db_show is called.
        Form_mojode_aval_dorea_r1.db_show()
        Me.Close()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        nomayesh()
    End Sub

    Private Sub Form_filter_Mojodiavaldore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F9 Then nomayesh()
    End Sub

    ''' <summary>
    ''' All fields and s are reset each time the form is shown, so no filter from an earlier use
    ''' remains.
    ''' </summary>
    Private Sub Form_filter_Mojodiavaldore_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        t5.Clear()
        t6.Clear()
        s = ""
        t1.Focus()
    End Sub
End Class
