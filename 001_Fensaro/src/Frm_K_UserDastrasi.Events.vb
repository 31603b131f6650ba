Imports System.Data.SqlClient

' Handlers of the user access form (Frm_K_User's ButtonX12): the provinces, counties, districts, rural
' districts and village councils (tabs 1 to 5) the user in Frm_K_User.TextBox1 may see. Each tab lists
' the places of show_dehyari (the registered village councils) the user doesn't have on the right and
' the ones the user has on the left; a right is a UserD row of level Sath 1..5 (as the report forms of
' SelbeTo and Miritor read it), its codes below that level '0'. The four buttons between the lists,
' top to bottom: give the current place, give all, take back the current place, take back all.
Partial Class Frm_K_UserDastrasi

    Private Shared ReadOnly Codes() As String = {"code_a", "code_sh", "code_b", "code_da", "code_dy"}
    Private Shared ReadOnly Names() As String = {"name_a", "name_sh", "name_b", "name_da", "name_dy"}

    Friend Shared Function UserId() As Integer
        Return CInt(Val(Frm_K_User.TextBox1.Text))
    End Function

    ' The lists (not given, given) and their count boxes of level sath.
    Private Function Lists(ByVal sath As Integer) As Object()
        Select Case sath
            Case 1 : Return New Object() {GridEX1, GridEX2, TextBox1, TextBox2}
            Case 2 : Return New Object() {GridEX3, GridEX4, TextBox3, TextBox4}
            Case 3 : Return New Object() {GridEX5, GridEX6, TextBox5, TextBox6}
            Case 4 : Return New Object() {GridEX7, GridEX8, TextBox7, TextBox8}
            Case Else : Return New Object() {GridEX9, GridEX10, TextBox9, TextBox10}
        End Select
    End Function

    Private Function SelectedLevel() As Integer
        Dim t As Object = TabControl2.SelectedTab
        If t Is TabItem4 Then Return 2
        If t Is TabItem6 Then Return 3
        If t Is TabItem2 Then Return 4
        If t Is TabItem5 Then Return 5
        Return 1
    End Function

    Private Shared Function Key(ByVal r As DataRow, ByVal sath As Integer) As String
        Dim s As String = ""
        For i As Integer = 0 To sath - 1
            s &= Trim(r(Codes(i)).ToString) & "|"
        Next
        Return s
    End Function

    ' Fills both lists of level sath.
    Private Sub ShowLevel(ByVal sath As Integer)
        FillLevel(Lists(sath), sath)
    End Sub

    ' Fills the lists l (not given, given, and their count boxes) of level sath; Frm_DasresiDehyari,
    ' the same form under another name, fills its own through this.
    Friend Shared Sub FillLevel(ByVal l() As Object, ByVal sath As Integer)
        Dim cols As String = ""
        For i As Integer = 0 To sath - 1
            cols &= If(i > 0, ", ", "") & Codes(i) & ", " & Names(i)
        Next
        Dim dtAll As DataTable = objDbfunctions.FunQry("select distinct " & cols & " from show_dehyari where sabt='1' order by " & Codes(sath - 1), ClsFunction.DataType.DataTable)
        Dim mine As New DataTable
        Using da As New SqlDataAdapter("select code_a, code_sh, code_b, code_da, code_dy from UserD where Id=@id and Sath=@sath", con_Sys)
            da.SelectCommand.Parameters.AddWithValue("@id", UserId())
            da.SelectCommand.Parameters.AddWithValue("@sath", sath.ToString)
            da.Fill(mine)
        End Using
        Dim given As New HashSet(Of String)
        For Each r As DataRow In mine.Rows
            given.Add(Key(r, sath))
        Next
        Dim dtGiven As DataTable = dtAll.Clone()
        For Each r As DataRow In dtAll.Select()
            If given.Contains(Key(r, sath)) Then
                dtGiven.ImportRow(r)
                dtAll.Rows.Remove(r)
            End If
        Next
        CType(l(0), Janus.Windows.GridEX.GridEX).DataSource = dtAll
        CType(l(1), Janus.Windows.GridEX.GridEX).DataSource = dtGiven
        CType(l(2), TextBox).Text = dtAll.Rows.Count
        CType(l(3), TextBox).Text = dtGiven.Rows.Count
    End Sub

    Private Sub ShowAll()
        If Trim(Frm_K_User.TextBox2.Text) <> "" Then Me.Text = "دسترسی کاربران - " & Trim(Frm_K_User.TextBox2.Text)
        For sath As Integer = 1 To 5
            ShowLevel(sath)
        Next
    End Sub

    ' The rows of a list: only the current one, or all.
    Private Shared Function RowsOf(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal all As Boolean) As List(Of DataRow)
        Dim rows As New List(Of DataRow)
        Dim dt As DataTable = TryCast(grid.DataSource, DataTable)
        If dt Is Nothing Then Return rows
        If all Then
            rows.AddRange(dt.Select())
        ElseIf grid.CurrentRow IsNot Nothing AndAlso TypeOf grid.CurrentRow.DataRow Is DataRowView Then
            rows.Add(CType(grid.CurrentRow.DataRow, DataRowView).Row)
        End If
        Return rows
    End Function

    Private Shared Function UserSaved() As Boolean
        Using com As New SqlCommand("select count(*) from User_Sys where code=@id", con_Sys)
            com.Parameters.AddWithValue("@id", UserId())
            If UserId() > 0 AndAlso Val(com.ExecuteScalar().ToString) > 0 Then Return True
        End Using
        Pmsgbox.ShowMessage(1, "لطفا ابتدا کاربر را ثبت نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Return False
    End Function

    ' Gives (give = True) or takes back the current place or all places of level sath.
    Private Sub Dastrasi(ByVal sath As Integer, ByVal give As Boolean, ByVal all As Boolean)
        SetAccess(Lists(sath), sath, give, all)
    End Sub

    ' The same on the lists l of level sath (Frm_DasresiDehyari's too).
    Friend Shared Sub SetAccess(ByVal l() As Object, ByVal sath As Integer, ByVal give As Boolean, ByVal all As Boolean)
        If Not UserSaved() Then Return
        Dim grid As Janus.Windows.GridEX.GridEX = CType(l(If(give, 0, 1)), Janus.Windows.GridEX.GridEX)
        For Each r As DataRow In RowsOf(grid, all)
            Dim sql As String
            If give Then
                sql = "insert into UserD (id, code_a, code_sh, code_b, code_da, code_dy, Sath) values (@id, @c0, @c1, @c2, @c3, @c4, @sath)"
            Else
                sql = "delete from UserD where id=@id and code_a=@c0 and code_sh=@c1 and code_b=@c2 and code_da=@c3 and code_dy=@c4 and Sath=@sath"
            End If
            Using com As New SqlCommand(sql, con_Sys)
                com.Parameters.AddWithValue("@id", UserId())
                com.Parameters.AddWithValue("@sath", sath.ToString)
                For i As Integer = 0 To 4
                    com.Parameters.AddWithValue("@c" & i, If(i < sath, Trim(r(Codes(i)).ToString), "0"))
                Next
                com.ExecuteNonQuery()
            End Using
        Next
        FillLevel(l, sath)
    End Sub

    Private Sub Frm_K_UserDastrasi_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible Then ShowAll()
    End Sub

    Private Sub Frm_K_UserDastrasi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    Private Sub TabControl2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.Click
        ShowLevel(SelectedLevel())
    End Sub

    Private Sub TabItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabItem1.Click, TabItem4.Click, TabItem6.Click, TabItem2.Click, TabItem5.Click
        If sender Is TabItem1 Then ShowLevel(1)
        If sender Is TabItem4 Then ShowLevel(2)
        If sender Is TabItem6 Then ShowLevel(3)
        If sender Is TabItem2 Then ShowLevel(4)
        If sender Is TabItem5 Then ShowLevel(5)
    End Sub

    Private Sub GiveOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX9.Click, ButtonX12.Click, ButtonX16.Click, ButtonX20.Click, ButtonX24.Click
        Dastrasi(LevelOf(sender), True, False)
    End Sub

    Private Sub GiveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click, ButtonX11.Click, ButtonX15.Click, ButtonX19.Click, ButtonX23.Click
        Dastrasi(LevelOf(sender), True, True)
    End Sub

    Private Sub TakeOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click, ButtonX10.Click, ButtonX14.Click, ButtonX18.Click, ButtonX22.Click
        Dastrasi(LevelOf(sender), False, False)
    End Sub

    Private Sub TakeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click, ButtonX7.Click, ButtonX13.Click, ButtonX17.Click, ButtonX21.Click
        Dastrasi(LevelOf(sender), False, True)
    End Sub

    ' The level of the tab a button stands on.
    Private Function LevelOf(ByVal button As Object) As Integer
        If button Is ButtonX5 OrElse button Is ButtonX6 OrElse button Is ButtonX8 OrElse button Is ButtonX9 Then Return 1
        If button Is ButtonX7 OrElse button Is ButtonX10 OrElse button Is ButtonX11 OrElse button Is ButtonX12 Then Return 2
        If button Is ButtonX13 OrElse button Is ButtonX14 OrElse button Is ButtonX15 OrElse button Is ButtonX16 Then Return 3
        If button Is ButtonX17 OrElse button Is ButtonX18 OrElse button Is ButtonX19 OrElse button Is ButtonX20 Then Return 4
        Return 5
    End Function
End Class
