Imports Fensaro

Public Class RulesTests
    <Theory>
    <InlineData(2024, 3, 20, "1403/01/01")>
    <InlineData(2023, 3, 20, "1401/12/29")>
    <InlineData(2025, 3, 20, "1403/12/30")>
    <InlineData(2026, 12, 14, "1405/09/23")>
    Public Sub GregorianDatesBecomeShamsiText(y As Integer, m As Integer, d As Integer, shamsi As String)
        Assert.Equal(shamsi, MiladiToShamsi.tabdil(y, m, d))
    End Sub

    <Fact>
    Public Sub SignInPasswordMatchesTheSeededUserOnlyWhenRight()
        SignedIn.Connect()
        Dim stored As String = objDbfunctions.FunQry_Sys("select ramze from User_Sys where code=1 and GFaal='0'", ClsFunction.DataType.DataTable).Rows(0)(0).ToString
        Assert.Equal(stored, Encrypt.EncryptText("1", "alid"))
        Assert.NotEqual(stored, Encrypt.EncryptText("2", "alid"))
        Assert.Equal("1", Encrypt.DecryptText(stored, "alid"))
        Assert.Equal("", Encrypt.DecryptText("not a cipher text", "alid"))
    End Sub
End Class
