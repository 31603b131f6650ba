''' <summary>
''' The accounting rights of the user being edited in Frm_K_User, kept in list (one entry per
''' system, menu, sub-menu and kind) until the user form saves them to VorodAll.
''' </summary>
Partial Public Class Frm_tarif_karbarDehyari1

    ''' <summary>The accounting menu groups, as the rights code names them.</summary>
    Private ReadOnly groups() As String = {"اطلاعات پایه", "ثبت بودجه", "ثبت اسناد", "عملیات اسناد", "گزارشات اسناد", "گزارش دفاتر", "گزارش تراز آزمایشی", "گزارش دسته چکها", "گزارشات بودجه", "بودجه نویسی", "دریافت", "درآمد", "امکانات", "زیرسیستم ها", "گزارش کاربران"}

    Private Sub Frm_tarif_karbarDehyari1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        DataGridView1.Rows.Clear()
        For Each g As String In groups
            DataGridView1.Rows.Add(g)
        Next
        enter2()
    End Sub

    Private Sub Frm_tarif_karbarDehyari1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.SelectionChanged
        enter2()
    End Sub

    ''' <summary>Ticking the group box grants (or takes away) the chosen group's rights.</summary>
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        CheckBox2_ClickA()
    End Sub

    ''' <summary>The user form saves the list with the user; this window only closes.</summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click, ToolStripButton2.Click
        Close()
    End Sub

    ''' <summary>After the whole set was granted: shows the chosen group's rights.</summary>
    Private Sub enter1()
        enter2()
    End Sub

    ''' <summary>
    ''' Shows the rights the list holds for the group chosen in DataGridView1, and ticks the group
    ''' box when it holds any.
    ''' </summary>
    Private Sub enter2()
        DataGridView2.Rows.Clear()
        If DataGridView1.CurrentRow Is Nothing OrElse DataGridView1.CurrentRow.Cells(0).Value Is Nothing Then Exit Sub
        Dim menu As String = DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim
        For Each r As tablecols In list
            If r.Sys = "حسابداری" AndAlso r.Menu = menu Then DataGridView2.Rows.Add(r.ZirMenu, r.Noe)
        Next
        CheckBox1.Checked = DataGridView2.Rows.Count > 0
    End Sub
End Class
