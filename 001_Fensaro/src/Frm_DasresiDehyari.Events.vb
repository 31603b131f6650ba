' Handlers of Frm_DasresiDehyari, the same village-council access form as Frm_K_UserDastrasi (same
' tabs, lists, count boxes and buttons in the same places; nothing in the suite opens it, Frm_K_User's
' "دسترسی دهیاریها" opens Frm_K_UserDastrasi). Its lists and buttons work as that form's do, on the
' UserD rows of the user in Frm_K_User.TextBox1, through Frm_K_UserDastrasi.FillLevel/SetAccess.
Partial Class Frm_DasresiDehyari

    ' The lists (not given, given) and their count boxes of level sath (1 province .. 5 village council).
    Private Function Lists(ByVal sath As Integer) As Object()
        Select Case sath
            Case 1 : Return New Object() {GridEX1, GridEX2, TextBox1, TextBox2}
            Case 2 : Return New Object() {GridEX3, GridEX4, TextBox3, TextBox4}
            Case 3 : Return New Object() {GridEX5, GridEX6, TextBox5, TextBox6}
            Case 4 : Return New Object() {GridEX7, GridEX8, TextBox7, TextBox8}
            Case Else : Return New Object() {GridEX9, GridEX10, TextBox9, TextBox10}
        End Select
    End Function

    Private Function LevelOfTab(ByVal t As Object) As Integer
        If t Is TabItem4 Then Return 2
        If t Is TabItem6 Then Return 3
        If t Is TabItem2 Then Return 4
        If t Is TabItem5 Then Return 5
        Return 1
    End Function

    ' The level of the tab a button stands on.
    Private Function LevelOf(ByVal button As Object) As Integer
        If button Is ButtonX5 OrElse button Is ButtonX6 OrElse button Is ButtonX8 OrElse button Is ButtonX9 Then Return 1
        If button Is ButtonX7 OrElse button Is ButtonX10 OrElse button Is ButtonX11 OrElse button Is ButtonX12 Then Return 2
        If button Is ButtonX13 OrElse button Is ButtonX14 OrElse button Is ButtonX15 OrElse button Is ButtonX16 Then Return 3
        If button Is ButtonX17 OrElse button Is ButtonX18 OrElse button Is ButtonX19 OrElse button Is ButtonX20 Then Return 4
        Return 5
    End Function

    Private Sub ShowLevel(ByVal sath As Integer)
        Frm_K_UserDastrasi.FillLevel(Lists(sath), sath)
    End Sub

    Private Sub Frm_DasresiDehyari_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        For sath As Integer = 1 To 5
            ShowLevel(sath)
        Next
    End Sub

    Private Sub Frm_DasresiDehyari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    Private Sub TabControl2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.Click
        ShowLevel(LevelOfTab(TabControl2.SelectedTab))
    End Sub

    Private Sub TabItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabItem1.Click, TabItem4.Click, TabItem6.Click, TabItem2.Click, TabItem5.Click
        ShowLevel(LevelOfTab(sender))
    End Sub

    ' The four buttons between the lists, top to bottom: give the current place, give all, take back
    ' the current place, take back all.
    Private Sub GiveOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX9.Click, ButtonX12.Click, ButtonX16.Click, ButtonX20.Click, ButtonX24.Click
        Frm_K_UserDastrasi.SetAccess(Lists(LevelOf(sender)), LevelOf(sender), True, False)
    End Sub

    Private Sub GiveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click, ButtonX11.Click, ButtonX15.Click, ButtonX19.Click, ButtonX23.Click
        Frm_K_UserDastrasi.SetAccess(Lists(LevelOf(sender)), LevelOf(sender), True, True)
    End Sub

    Private Sub TakeOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click, ButtonX10.Click, ButtonX14.Click, ButtonX18.Click, ButtonX22.Click
        Frm_K_UserDastrasi.SetAccess(Lists(LevelOf(sender)), LevelOf(sender), False, False)
    End Sub

    Private Sub TakeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click, ButtonX7.Click, ButtonX13.Click, ButtonX17.Click, ButtonX21.Click
        Frm_K_UserDastrasi.SetAccess(Lists(LevelOf(sender)), LevelOf(sender), False, True)
    End Sub
End Class
