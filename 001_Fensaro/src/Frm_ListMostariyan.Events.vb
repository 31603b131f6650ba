' The customer list's opening event, which no file handled: it shows the customers.
Partial Public Class Frm_ListMostariyan
    Private Sub Frm_ListMostariyan_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_m_show()
    End Sub
End Class
