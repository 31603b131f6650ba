' The accounting rights window's opening, which no file handled: the menu groups its rights code
' names are listed, and the chosen group's rights shown (enter1), as in Frm_tarif_karbarDehyari1.
Partial Public Class Frm_tarif_karbar_mali
    Private Sub Frm_tarif_karbar_mali_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        DataGridView1.Rows.Clear()
        For Each g As String In {"اطلاعات پایه", "ثبت بودجه", "ثبت اسناد", "عملیات اسناد", "گزارشات اسناد", "گزارش دفاتر", "گزارش تراز آزمایشی", "گزارش دسته چکها", "گزارشات بودجه", "دریافت", "درآمد", "امکانات", "کاربران", "گزارش کاربران", "بازکردن قفل شبکه"}
            DataGridView1.Rows.Add(g)
        Next
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.SelectionChanged
        If DataGridView1.CurrentRow IsNot Nothing AndAlso DataGridView1.CurrentRow.Cells(0).Value IsNot Nothing Then enter1()
    End Sub
End Class
