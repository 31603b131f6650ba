' Collects filter values for a listing and turns them into an SQL condition fragment held in the
' public field s. It then calls db_show on Form_mojode_aval_dore_amval and closes itself. Typing a
' code in t1 looks up matching rows of kala for the current codesalmali and shows the item's name
' column in t2. Enter and Down move focus forward through t1, t3 to t7 and then to the apply
' button, and Up moves it back. The apply button or F9 builds the fragment, and each Shown event
' resets every field and s.
Imports System.Data.SqlClient
Public Class Form_filter_MojodiavaldoreAmval
    ''' <summary>
    ''' The connection string is read once, when this form instance is created, from the trimmed
    ''' text of Form_main's TextBox1.
    ''' </summary>
    Dim con As SqlConnection = New SqlConnection(Trim(Form_main.TextBox1.Text))

    ''' <summary>
    ''' Every clause starts with " and ", so the fragment is meant to follow an existing condition;
    ''' it stays empty when no field is filled.
    ''' </summary>
    Public s As String
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        ' Commas are stripped, Val parses the number, and Format puts the grouping back, so typing
        ' 1234 shows "1,234". A value of zero formats to an empty box. Setting Text fires this
        ' handler again, but the second pass gives the same text and stops there.
        t4.Text = Format(Val(Replace(t4.Text, ",", "")), "###,###,###,###,###,###")
        ' Replacing Text moves the caret, so it is put back at the end to let typing continue.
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

    Private Sub t1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress
        ' Only digits and Backspace get through; any other key is suppressed.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Dim AdapterKala As New SqlDataAdapter
        Dim DsKala As New DataSet
        Dim i, suc As Integer
        AdapterKala.SelectCommand = New SqlClient.SqlCommand
        AdapterKala.SelectCommand.Connection = Form_voroda.con
        ' Every keystroke in t1 reloads all kala rows for the current codesalmali. It uses
        ' Form_voroda's connection, not this form's con.
        AdapterKala.SelectCommand.CommandText = "SELECT *FROM kala where " & " ( salmali=@salmali)"
        AdapterKala.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        AdapterKala.SelectCommand.CommandType = CommandType.Text
        AdapterKala.Fill(DsKala, "kala")
        suc = 0
        Dim tedad As Integer = 0
        Dim satr As Integer
        For i = 0 To DsKala.Tables("kala").Rows.Count - 1
            ' A row matches when its first two columns, trimmed and joined, equal the code. For
            ' example, "12" and "345" match "12345". If several rows match, satr keeps the last
            ' one.
            If Trim(Trim(DsKala.Tables("kala").Rows(i).Item(0).ToString) & Trim(DsKala.Tables("kala").Rows(i).Item(1).ToString)) = Trim(t1.Text) Then
                suc = 1
                satr = i
                tedad = tedad + 1
            End If
        Next
        If suc = 0 Then
            t2.Text = ""
        Else
            t2.Text = Trim(DsKala.Tables("kala").Rows(satr).Item(2).ToString)
        End If
        DsKala = Nothing
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown


        ' F1 opens the item picker as a modal dialog.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t3.Focus()

        End If

        If e.KeyCode = Keys.F1 Then
            Form_select_kalaa.ShowDialog()
        End If

    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t4.Focus()
        End If
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then
            t3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t5.Focus()
        End If
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t6.Focus()
        End If
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then
            t5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t7.Focus()
        End If
    End Sub
    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then
            t6.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' From the last field, focus goes to the apply button.
            ToolStripButton3.Select()
        End If
    End Sub
  

    Private Sub nomayesh()
        s = ""
        ' The code clause is added only when t2 is filled, which means t1 matched an item. The
        ' clause still uses t1's text.
        If t2.Text.Trim <> "" Then
            s = s & " and code_k='" & t1.Text.Replace("'", "''") & "'  "
        End If
        If t3.Text.Trim <> "" Then
            ' The N prefix and the surrounding % wildcards make this a Unicode substring match on
            ' the unit.
            s = s & " and vahad like N'%" & t3.Text.Replace("'", "''") & "%'  "
        End If
        If t4.Text.Trim <> "" Then
            ' Both the ASCII comma and the Arabic comma are removed before Val. For example,
            ' "1,500" becomes tadad='1500'.
            s = s & " and tadad='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "'  "
        End If
        If t5.Text.Trim <> "" Then
            s = s & " and mablag_v='" & Val(t5.Text.Replace(",", "").Replace("،", "")) & "'  "
        End If
        If t6.Text.Trim <> "" Then
            s = s & " and mablag_k='" & Val(t6.Text.Replace(",", "").Replace("،", "")) & "'  "
        End If
        If t7.Text.Trim <> "" Then
            s = s & " and sh_amval='" & t7.Text.Trim.Replace("'", "''") & "'  "
        End If
        ' The listing is refreshed before this filter form closes.
        Form_mojode_aval_dore_amval.db_show()
        Me.Close()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        nomayesh()
    End Sub

    Private Sub Form_filter_Mojodiavaldore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F9 Then
            nomayesh()
        End If
    End Sub

    ''' <summary>
    ''' Clearing t1 fires its TextChanged handler, which runs the lookup once more.
    ''' </summary>
    Private Sub Form_filter_Mojodiavaldore_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        t5.Clear()
        t6.Clear()
        t7.Clear()

        s = ""
        t1.Focus()
    End Sub

    ''' <summary>
    ''' This handler is attached to t7 and applies the same digits-and-Backspace rule used for t1.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t7.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub
End Class
