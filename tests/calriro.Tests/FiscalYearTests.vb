Imports calriro

' The fiscal years (مدیریت سال مالی) from the accounting window.
Public Class FiscalYearTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' The window lists the organisation's years; New proposes the next code and dates, and Save
    ' makes that year under the organisation's codes.
    <Fact>
    Public Sub NextFiscalYearIsMadeFromTheAccountingWindow()
        Dim main = MainWindow()
        Dim org As String = " code_a='0' and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'"
        Dim nextCode As Integer = CInt(Query("select max(code) from sal_mali where" & org).Rows(0)(0)) + 1
        Dim years As Integer = Query("select code from sal_mali where" & org).Rows.Count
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
        Finally
            Exec("delete from sal_mali where code=@c and" & org, args:={"@c", nextCode})
            Leave(main)
        End Try
    End Sub
End Class
