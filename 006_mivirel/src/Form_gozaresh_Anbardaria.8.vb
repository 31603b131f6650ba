' The warehouse reports' tool bar: Print builds the report of the tab shown (stock and flow of
' goods print_1, transfers print_2, receipts and issues print_3), Back closes, and Clear filter
' empties the tab's range boxes. The choices open on their first items, which Print reads by
' text (a choice left empty matched none, and the receipts tab printed nothing).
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

    Private Sub pak(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If TypeOf c Is TextBox Then c.Text = "" Else pak(c)
        Next
    End Sub
End Class
