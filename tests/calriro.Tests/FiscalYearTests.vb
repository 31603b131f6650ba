Imports calriro

' The fiscal years (مدیریت سال مالی) from the accounting window.
Public Class FiscalYearTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' The window lists the organisation's years; New proposes the next code and dates, and Save
    ' makes that year under the organisation's codes, carrying the last year's chequebooks over,
    ' one whose sheet numbers are not filled in yet among them.
    <Fact>
    Public Sub NextFiscalYearIsMadeFromTheAccountingWindow()
        Dim main = MainWindow()
        Dim org As String = " code_a='0' and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'"
        Dim nextCode As Integer = CInt(Query("select max(code) from sal_mali where" & org).Rows(0)(0)) + 1
        Dim years As Integer = Query("select code from sal_mali where" & org).Rows.Count
        Dim book As String = "دسته " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Exec("insert into dasta_chek(salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,tadad,code_t2,code_a,code_sh,code_b,code_da,code_dy) values(@y,1,1,1,0,'101001',N'بانک',77,@n,50,0,'0','0','0','0','0')", args:={"@y", nextCode - 1, "@n", book})
        Try
            Dim listed As Integer
            Dim seen = Working(Item(main, "ایجادسالمالیToolStripMenuItem"), "Form_salmali",
                               Sub(f)
                                   listed = Ctl(Of DataGridView)(f, "DataGridView1").Rows.Count
                                   Click(Item(f, "NewToolStripButton"))
                                   Ctl(Of Control)(f, "TextBoxX2").Text = "سال بعد"
                                   Click(Item(f, "SaveToolStripButton"))
                               End Sub)
            Assert.Equal(years, listed)
            Dim row = Query("select name,shoro,payan from sal_mali where code=@c and" & org, args:={"@c", nextCode})
            Assert.True(row.Rows.Count = 1, String.Join(" / ", seen))
            Dim y As Integer = ThisShamsiYear + 1
            Assert.Equal({"سال بعد", y & "/01/01", y & "/12/" & If(New Globalization.PersianCalendar().IsLeapYear(y), "30", "29")}, row.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            Dim books = Query("select sh_sh,sh_pa,tadad from dasta_chek where salmali=@c and name_dasta=@n and" & org, args:={"@c", nextCode, "@n", book})
            Assert.True(books.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"", "", "50"}, books.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
        Finally
            Exec("delete from sal_mali where code=@c and" & org, args:={"@c", nextCode})
            Exec("delete from dasta_chek where name_dasta=@n", args:={"@n", book})
            Leave(main)
        End Try
    End Sub
End Class
