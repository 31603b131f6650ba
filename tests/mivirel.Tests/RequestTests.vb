Imports mivirel

' Requests: goods from the warehouse, purchases, work, and the handover minutes, each through its
' menu item and its own buttons.
Public Class RequestTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    <Fact>
    Public Sub GoodsRequestIsWrittenRegisteredAndPrinted()
        Records.Base()
        Sql("delete from DarkastAnbar1 where salmali=@p0", CInt(Year))
        Sql("delete from DarkastAnbar2 where salmali=@p0", CInt(Year))
        Dim seen As New List(Of String), printed As String = Nothing
        Dim t = Answer(seen)
        Try
            Within(Of Form_DarkhastAsAnbar)(Sub() Item(Main, "درخواستکالاازانبارToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/06/01")
                    SetText(f, "t3", "1011")
                    SetText(f, "t5", "1012")
                    SetText(f, "TextBox15", "لوازم تعمیر")
                    Press(Member(f, "TextBox15"), Keys.Enter)
                    Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
                    Cell(grid, 0, 1, "11")
                    Cell(grid, 0, 4, 3)
                    Click(f, "SaveToolStripButton")
                    Within(Of Form_gozaresh)(Sub() Click(f, "PrintToolStripButton"),
                        Sub(g) printed = CStr(Member(Member(Member(g, "CrystalReportViewer1"), "ReportSource"), "RecordSelectionFormula")))
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select sabt from DarkastAnbar1 where salmali=@p0 and code_g=1", CInt(Year))), String.Join(" / ", seen))
        Assert.Equal("واحد خدمات", Sql("select name2 from hasab_moein where salmali=@p0 and code1=101 and code2=(select Code2M from DarkastAnbar1 where salmali=@p0 and code_g=1)", CInt(Year)))
        Assert.Equal(3, CInt(Sql("select tadad from DarkastAnbar2 where salmali=@p0 and code_g=1 and code_k='11'", CInt(Year))))
        Assert.Contains("{DarkastAnbar.code_g}=1", printed)
    End Sub
End Class
