Imports SelbeTo

' The rules the reports rest on: the scope filter and the Persian letter forms in searches.
Public Class RulesTests

    <Fact>
    Public Sub ReportsFilterOnTheChosenScopeSession()
        Dim before As String = modPublic.IdDeh
        Try
            modPublic.IdDeh = "42"
            Assert.Equal(" and {sanad1.Id}=42 ", ClsFunction.SetChapDeh("sanad1"))
            Assert.Equal(" and sanad1.Id=42 ", ClsFunction.SetSelectDeh("sanad1"))
            Assert.Equal("42", ClsFunction.SetChapDehSp())
        Finally
            modPublic.IdDeh = before
        End Try
    End Sub

    <Fact>
    Public Sub SearchesMatchArabicAndPersianYeAndKaf()
        Dim q As String = ClsFunction.toPersianSQL("name like 'کی'")
        Assert.Contains("name like 'کی'", q)
        Assert.Contains("name like 'كي'", q)
        Assert.Contains("name like 'کي'", q)
        Assert.Contains("name like 'كی'", q)
        Assert.Equal("", ClsFunction.toPersianSQL(""))
    End Sub
End Class
