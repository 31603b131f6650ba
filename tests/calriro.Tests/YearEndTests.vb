Imports calriro

' The year end (بستن حساب های موقت) of a company's year.
Public Class YearEndTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' A year made and chosen in the fiscal-year window gets its default accounts; "محاسبه" in the
    ' year end closes a revenue balance of that year against the first of them, and Save keeps
    ' that closing as the year's next voucher (noe 1) with those lines.
    <Fact>
    Public Sub RevenueIsClosedAgainstTheYearsResultAccount()
        Dim main = MainWindow()
        Dim org As String = " code_a='0' and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'"
        Dim y As Integer = CInt(Query("select max(code) from sal_mali where" & org).Rows(0)(0)) + 1
        Try
            Working(Item(main, "ایجادسالمالیToolStripMenuItem"), "Form_salmali",
                    Sub(f)
                        Click(Item(f, "NewToolStripButton"))
                        Ctl(Of Control)(f, "TextBoxX2").Text = "سال بستن"
                        Click(Item(f, "SaveToolStripButton"))
                        Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
                        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Val(r.Cells(0).Value & "") = y).Cells(1)
                        Click(Item(f, "ToolStripButton10"))
                    End Sub)
            Assert.Equal(y, CInt(set_data.id_salmali))
            ' Rent received in cash during the year: cash 1-1-1 debit, revenue 6-1-1 credit.
            Exec("insert into kol_hasab (salmali,code_g,code_k,name_k,code_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,6,1,N'درآمد',N'601','0','0','0','0','0')", args:={"@y", y})
            Exec("insert into moein_hasab (salmali,code_g,code_k,code_m,name_m,code_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,6,1,1,N'اجاره',N'601001','0','0','0','0','0')", args:={"@y", y})
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,id,noe,barasi,tayid,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,N'اجاره',1,1,0,0,0,0,0,'0','0','0','0','0')", args:={"@y", y, "@d", (ThisShamsiYear + 1) & "/02/01"})
            For Each line In {({1, 1, 6500, 0}), ({2, 6, 0, 6500})}
                Exec("insert into sanad2 (salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_t2,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@r,@h,@g,1,1,0,0,@bd,@bs,'0','0','0','0','0')",
                     args:={"@y", y, "@r", line(0), "@h", line(1) & "01001", "@g", line(1), "@bd", line(2), "@bs", line(3)})
            Next
            Dim closing As New List(Of String)
            Dim seen = Working(Item(main, "بستنحسابهایموقتToolStripMenuItem"), "Form_bastan_hasabSh",
                               Sub(f)
                                   Click(Item(f, "ToolStripButton3"))
                                   closing.AddRange(Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(Trim(r.Cells(0).Value & "") & ":" & r.Cells(2).Value & ":" & r.Cells(3).Value)))
                                   Click(Item(f, "SaveToolStripButton"))
                               End Sub)
            Assert.True({"601001:6500:0", "510010:0:6500"}.SequenceEqual(closing), String.Join(" / ", closing) & " | " & String.Join(" / ", seen))
            Dim saved = Query("select d.code_h_m,d.mab_bad,d.mab_bas from sanad1 s join sanad2 d on d.salmali=s.salmali and d.code_s=s.code_s and d.code_dy=s.code_dy where s.salmali=@y and s.code_s=2 and s.noe=1 and s.code_dy='0' order by d.r", args:={"@y", y})
            Assert.Equal({"601001:6500:0", "510010:0:6500"}, saved.Rows.Cast(Of DataRow).Select(Function(r) Trim(r(0) & "") & ":" & CDec(r(1)).ToString("0") & ":" & CDec(r(2)).ToString("0")).ToArray())
        Finally
            For Each t In {"sal_mali where code=@y and", "sanad1 where salmali=@y and", "sanad2 where salmali=@y and", "pish_farz where salmali=@y and", "kol_hasab where salmali=@y and", "moein_hasab where salmali=@y and"}
                Exec("delete from " & t & org, args:={"@y", y})
            Next
            Leave(main)
        End Try
    End Sub
End Class
