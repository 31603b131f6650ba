Imports System.Reflection

' The accounting rights of a user (Fensaro's Frm_tarif_karbar_mali, the Vorod_mali row that calriro's
' start reads), saved through the window's own button.
Public Class UserRightsTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    <Fact>
    Public Sub SavingAUsersRightsTwiceKeepsOneRow()
        Dim f As New Fensaro.Frm_tarif_karbar_mali
        Dim save As ToolStripButton = CType(f.GetType().GetProperty("SaveToolStripButton", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f), ToolStripButton)
        Try
            Showing(f)
            ' The code loads user 1's row (name, password, rights), as when the user form opens it.
            Ctl(Of Control)(f, "TextBox1").Text = "1"
            Ctl(Of Control)(f, "TextBox2").Text = "حسابدار"
            save.PerformClick()
            save.PerformClick()
            Dim rows As DataTable = Query("select name from Vorod_mali where code=1", sys:=True)
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal("حسابدار", rows.Rows(0)(0).ToString())
        Finally
            f.Dispose()
            ' The row as the sign-in left it, for the other tests.
            Exec("update Vorod_mali set name=N'test', ramze=@r where code=1", sys:=True, args:={"@r", set_data.ramz})
        End Try
    End Sub
End Class
