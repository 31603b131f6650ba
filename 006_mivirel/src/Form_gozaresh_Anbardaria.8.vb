' The warehouse reports' tool bar: Print builds the report of the tab shown (stock and flow of
' goods print_1, transfers print_2, receipts and issues print_3), Back closes, and Clear filter
' empties the tab's range boxes. The choices open on their first items, which Print reads by
' text (a choice left empty matched none, and the receipts tab printed nothing). F1 in a
' warehouse code box picks the warehouse; its name shows in the disabled box beside it.
Partial Class Form_gozaresh_Anbardaria

    Private Sub Form_gozaresh_Anbardaria_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        For Each c As ComboBox In {ComboBox13, c1, c2}
            If c.SelectedIndex < 0 Then c.SelectedIndex = 0
        Next
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        If TabControl1.SelectedTab Is TabItem2 Then
            print_2()
        ElseIf TabControl1.SelectedTab Is TabItem3 Then
            print_3()
        Else
            print_1()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        pak(TabControl1.SelectedTab.AttachedControl)
    End Sub

    ' The warehouse code boxes (code 1-8 of Form_entakhab_anbar_a1, which writes its pick into the
    ' box of the form's code), each followed by the disabled box that names it.
    Private Function anbarha() As TextBox()
        Return {TextBox57, TextBox58, TextBox55, TextBox56, TextBox21, TextBox22, TextBox19, TextBox20, TextBox17, TextBox18, TextBox5, TextBox7, t1, t2, t3, t4}
    End Function

    Private Sub anbar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox57.KeyDown, TextBox55.KeyDown, TextBox21.KeyDown, TextBox19.KeyDown, TextBox17.KeyDown, TextBox5.KeyDown, t1.KeyDown, t3.KeyDown
        If e.KeyCode <> Keys.F1 Then Exit Sub
        code = Array.IndexOf(anbarha(), sender) \ 2 + 1
        Form_entakhab_anbar_a1.ShowDialog()
    End Sub

    Private Sub anbar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox57.TextChanged, TextBox55.TextChanged, TextBox21.TextChanged, TextBox19.TextChanged, TextBox17.TextChanged, TextBox5.TextChanged, t1.TextChanged, t3.TextChanged
        Dim cmd As New SqlClient.SqlCommand("SELECT name FROM anbar where code=@code and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code", Val(DirectCast(sender, TextBox).Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim name As Object = cmd.ExecuteScalar()
        anbarha()(Array.IndexOf(anbarha(), sender) + 1).Text = If(name Is Nothing OrElse IsDBNull(name), "", Trim(name.ToString))
    End Sub

    Private Sub pak(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If TypeOf c Is TextBox Then c.Text = "" Else pak(c)
        Next
    End Sub
End Class
