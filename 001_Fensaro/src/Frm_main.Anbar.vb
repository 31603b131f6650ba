' The warehouse and assets button (ButtonX2, "انبار و اموال") opens mivirel, which the main program
' has no other code for: mivirel signs the user in on its own form, against the warehouse database.
Partial Class Frm_main
    Private Sub ButtonX2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX2.Click
        If Not System.IO.File.Exists(Frm_vorod.buffer & "\mivirel.exe") Then Exit Sub
        ' The warehouse database is the one the backups name FullBakup_mivirel.
        If DatabaseNameAnbar = "" Then DatabaseNameAnbar = "mivirel"
        Visible = False
        Try
            ' mivirel's forms all read its sign-in's default instance (its connection con, the user's code).
            Dim frm As mivirel.Form_voroda = mivirel.Form_voroda.Instance
            frm.ShowDialog()
        Finally
            Visible = True
        End Try
    End Sub
End Class
