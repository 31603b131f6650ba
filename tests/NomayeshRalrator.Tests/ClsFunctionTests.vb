Imports NomayeshRalrator

Public Class ClsFunctionTests

    <Fact>
    Public Sub KillAllEmptiesTheFolderButKeepsSubfolders()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        File.WriteAllText(Path.Combine(dir, "a.txt"), "a")
        File.WriteAllText(Path.Combine(dir, "b.dat"), "bb")
        File.WriteAllText(Path.Combine(dir, "sub", "c.txt"), "c")
        Assert.Equal(2L, ClsFunction.GetFileSize(Path.Combine(dir, "b.dat")))
        ClsFunction.KillAll(dir & "\*.*")
        Assert.Empty(Directory.GetFiles(dir))
        Assert.True(File.Exists(Path.Combine(dir, "sub", "c.txt")))
        ClsFunction.KillAll(Path.Combine(dir, "sub", "c.txt"))
        Assert.False(File.Exists(Path.Combine(dir, "sub", "c.txt")))
    End Sub

    <Fact>
    Public Sub PersianSqlMatchesBothLetterForms()
        Dim s As String = ClsFunction.toPersianSQL("name='علي كريمی'")
        Assert.StartsWith("(name='علی كریمی' or ", s)
        Assert.Contains(" or name='علی کریمی' or ", s)
        Assert.Contains(" or name='علي كريمي' or ", s)
        Assert.Equal(8, s.Split(New String() {" or "}, StringSplitOptions.None).Length)
        Assert.Equal("", ClsFunction.toPersianSQL(""))
    End Sub
End Class
