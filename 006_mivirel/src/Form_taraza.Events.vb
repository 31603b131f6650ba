' Handlers of Form_taraza that nothing joined.
Partial Public Class Form_taraza
    ''' <summary>بازگشت: closes the trial-balance window, as ToolStripButton2 does.</summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>The fields of each tab in the order they stand (right to left, row by row): account
    ''' from/to, voucher from/to, date from/to, amount from/to, then the lists.</summary>
    Private Function tartib() As Control()
        If TabControl1.SelectedTab Is TabItem2 Then
            Return New Control() {TextBox58, TextBox56, TextBox65, TextBox63, TextBox59, TextBox54, TextBox60, TextBox52, TextBox67, TextBox66, ComboBox23, ComboBox25, ComboBox22, ComboBox24, ComboBox26}
        End If
        Return New Control() {TextBox49, TextBox4, TextBox51, TextBox1, TextBox53, TextBox2, TextBox61, TextBox46, ComboBox32, ComboBox29, ComboBox1, ComboBox30, ComboBox2}
    End Function

    ''' <summary>Enter or Down moves to the next field, Up to the one before (lists move on Enter
    ''' only, as the ledgers' lists do, Down choosing within the list).</summary>
    Private Sub gam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox46.KeyDown, TextBox52.KeyDown, TextBox54.KeyDown, TextBox56.KeyDown, TextBox58.KeyDown, TextBox59.KeyDown, TextBox60.KeyDown, TextBox63.KeyDown, TextBox65.KeyDown, ComboBox22.KeyDown, ComboBox23.KeyDown, ComboBox25.KeyDown
        Dim fields As Control() = tartib()
        Dim i As Integer = Array.IndexOf(fields, sender)
        If i < 0 Then Exit Sub
        Dim list As Boolean = TypeOf sender Is ComboBox
        If (e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.Down And Not list)) And i < fields.Length - 1 Then
            Me.ActiveControl = fields(i + 1)
        ElseIf e.KeyCode = Keys.Up And Not list And i > 0 Then
            Me.ActiveControl = fields(i - 1)
        Else
            Exit Sub
        End If
        If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).SelectAll()
        e.Handled = True
    End Sub

    ''' <summary>Codes, voucher numbers and amounts take digits only.</summary>
    Private Sub adad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox46.KeyPress, TextBox54.KeyPress, TextBox56.KeyPress, TextBox58.KeyPress, TextBox59.KeyPress, TextBox63.KeyPress, TextBox65.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> vbBack Then e.KeyChar = ""
    End Sub

    ''' <summary>The lists are chosen from, not typed in (Enter still moves on).</summary>
    Private Sub list_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox22.KeyPress, ComboBox23.KeyPress, ComboBox25.KeyPress
        If e.KeyChar <> Chr(13) Then e.KeyChar = ""
    End Sub

    ''' <summary>The amount "to" with thousands separators, which the balance reads back without them.</summary>
    Private Sub TextBox46_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox46.TextChanged
        TextBox46.Text = Format(Val(Replace(TextBox46.Text, ",", "")), "###,###,###,###,###,###")
        TextBox46.SelectionStart = Len(TextBox46.Text)
    End Sub

    ''' <summary>The names of the ledger (hasab_kol) and subsidiary (hasab_moein) accounts typed on the
    ''' second tab, in the disabled box beside each code; an unknown code leaves it empty.</summary>
    Private Sub hasab_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox58.TextChanged, TextBox56.TextChanged, TextBox65.TextChanged, TextBox63.TextChanged
        TextBox57.Text = name_hasab(TextBox58.Text)
        TextBox55.Text = name_hasab(TextBox56.Text)
        TextBox64.Text = name_hasab(TextBox58.Text, TextBox65.Text)
        TextBox62.Text = name_hasab(TextBox56.Text, TextBox63.Text)
    End Sub

    Private Function name_hasab(ByVal kol As String, Optional ByVal moein As String = Nothing) As String
        If Trim(kol) = "" OrElse (moein IsNot Nothing AndAlso Trim(moein) = "") Then Return ""
        Dim cmd As New SqlClient.SqlCommand("SELECT name FROM hasab_kol where code=@kol and (id=1 or salmali=@salmali)", Form_voroda.con)
        If moein IsNot Nothing Then
            cmd.CommandText = "SELECT name2 FROM hasab_moein where code1=@kol and code2=@moein and salmali=@salmali"
            cmd.Parameters.AddWithValue("@moein", Trim(moein))
        End If
        cmd.Parameters.AddWithValue("@kol", Val(kol))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Try
            Return Trim(cmd.ExecuteScalar() & "")
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
