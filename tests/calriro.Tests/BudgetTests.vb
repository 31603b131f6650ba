Imports calriro

' The budget (بودجه نویسی and ثبت بودجه items of the accounting window).
Public Class BudgetTests
    Public Sub New()
        SignedIn.Connect()
    End Sub


    Private Shared Sub ClearBudget(y As Integer)
        Exec("delete from budje_date where salmali=@y and code_dy='0'; delete from budje_pishnahadi_hazinejari where salmali=@y and code_dy='0'; delete from boje where salmali=@y and code_dy='0'", args:={"@y", y})
    End Sub

    ' "ثبت بودجه پیشنهادی" registers the year's proposed budget; the approved budget's
    ' registration then opens instead of saying the proposal is not registered.
    <Fact>
    Public Sub ApprovalOpensOnceTheProposedBudgetIsRegistered()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            ClearBudget(y)
            Dim seen = ClickThrough(w.Item("ثبتبوجهپیشنهادیToolStripMenuItem"), Sub(f) Press(f, "ButtonSabt"))
            Dim row = Query("select sabt_pishnahadi,flag_sabt,date_pishnahadi from budje_date where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(row.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"1", "1", set_data.date_roze}, row.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            Dim title As String = ""
            seen = ClickThrough(w.Item("Mosavabekolli"), Sub(f) title = f.Text)
            Assert.Equal("ثبت بودجه مصوب", title)
            Assert.DoesNotContain(seen, Function(m) m.Contains("ثبت نشده"))
        End Using
    End Sub

    ' A proposed current expense of a budget not yet registered is typed into its line and kept.
    <Fact>
    Public Sub ProposedCurrentExpenseIsTypedIntoItsLine()
        Dim kind As Integer = set_narmafzar.NoeMali
        set_narmafzar.NoeMali = 1
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                ClearBudget(y)
                Account(y, "حقوق کارکنان", 8, 1, 1, 1, 1)
                Dim seen = ClickThrough(w.Item("JariPishnahadi"),
                    Sub(f)
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        Dim r = g.Rows.Cast(Of DataGridViewRow).First(Function(x) Bound(x, "code_t2") = "1" AndAlso Bound(x, "code_g") = "8")
                        g.CurrentCell = r.Cells(7)
                        Typing(g, "1200000")
                    End Sub)
                Dim line = Query("select mab_pishnadi from budje_pishnahadi_hazinejari where salmali=@y and code_g=8 and code_t2=1 and code_dy='0'", args:={"@y", y})
                Assert.True(line.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal(1200000D, CDec(line.Rows(0)(0)))
            End Using
        Finally
            set_narmafzar.NoeMali = kind
        End Try
    End Sub

    ' The simple budget lists the year's budget lines (boje) of the chosen part; an amount typed
    ' into a line is kept, and Save registers the budget.
    <Fact>
    Public Sub SimpleBudgetLineIsTypedAndRegistered()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            ClearBudget(y)
            Account(y, "عوارض ساختمانی", 7, 1, 1, 1)
            Exec("insert into boje (salmali,code_g,code_k,code_m,code_t,code_t2,mab_m,mab_af,mab_ka,code_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,7,1,1,1,0,0,0,0,'701001001','0','0','0','0','0')", args:={"@y", y})
            Dim seen = ClickThrough(w.Item("ثبتبودجهمصوبToolStripMenuItem"),
                Sub(f)
                    Dim combo = Ctl(Of Control)(f, "ComboBoxEx1")
                    combo.Text = Member(f, "ComboItem1").Text
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    Assert.Equal("عوارض ساختمانی", g.Rows(0).Cells(1).Value.ToString().Trim())
                    g.CurrentCell = g.Rows(0).Cells(2)
                    Typing(g, "5000000")
                    Press(f, "SaveToolStripButton")
                End Sub)
            Dim line = Query("select mab_m,sabt_b from boje where salmali=@y and code_g=7 and code_dy='0'", args:={"@y", y})
            Assert.True("5000000/1" = line.Rows(0)(0).ToString() & "/" & line.Rows(0)(1).ToString(), line.Rows(0)(0).ToString() & "/" & line.Rows(0)(1).ToString() & String.Join(" / ", seen))
        End Using
    End Sub

    ' A registered budget stays locked when its part is chosen again: zeroing it is refused and the amount kept.
    <Fact>
    Public Sub RegisteredBudgetIsNotZeroedWhenItsPartIsChosenAgain()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            ClearBudget(y)
            Account(y, "عوارض ساختمانی", 7, 1, 1, 1)
            Exec("insert into boje (salmali,code_g,code_k,code_m,code_t,code_t2,mab_m,mab_af,mab_ka,code_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,7,1,1,1,0,0,0,0,'701001001','0','0','0','0','0')", args:={"@y", y})
            Dim seen = ClickThrough(w.Item("ثبتبودجهمصوبToolStripMenuItem"),
                Sub(f)
                    Dim combo = Ctl(Of Control)(f, "ComboBoxEx1")
                    combo.Text = Member(f, "ComboItem1").Text
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    g.CurrentCell = g.Rows(0).Cells(2)
                    Typing(g, "5000000")
                    Press(f, "SaveToolStripButton")
                    combo.Text = Member(f, "ComboItem2").Text
                    combo.Text = Member(f, "ComboItem1").Text
                    Press(f, "ToolStripButton3")
                End Sub)
            Dim line = Query("select mab_m from boje where salmali=@y and code_g=7 and code_dy='0'", args:={"@y", y})
            Assert.True(5000000D = CDec(line.Rows(0)(0)), line.Rows(0)(0).ToString() & " " & String.Join(" / ", seen))
        End Using
    End Sub

    ' A company's (NoeMali 2) proposed revenue and current expense open in their forms
    ' (Form_Budget_Pishnahadi_Daramad11a, _Hazine_Jari11), and a typed proposal is kept.
    <Fact>
    Public Sub CompanysProposedBudgetIsTyped()
        Dim kind As Integer = set_narmafzar.NoeMali
        set_narmafzar.NoeMali = 2
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                ClearBudget(y)
                Account(y, "حقوق کارکنان", 8, 1, 1, 1, 1)
                Dim names As New List(Of String)
                Dim seen = ClickThrough(w.Item("JariPishnahadi"),
                    Sub(f)
                        names.Add(f.Name)
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        Dim r = g.Rows.Cast(Of DataGridViewRow).First(Function(x) Bound(x, "code_t2") = "1" AndAlso Bound(x, "code_g") = "8")
                        g.CurrentCell = r.Cells(7)
                        Typing(g, "900000")
                    End Sub)
                seen.AddRange(ClickThrough(w.Item("DaramadPishnahadi"), Sub(f) names.Add(f.Name)))
                Assert.Equal({"Form_Budget_Pishnahadi_Hazine_Jari11", "Form_Budget_Pishnahadi_Daramad11a"}, names.ToArray())
                Dim line = Query("select mab_pishnadi from budje_pishnahadi_hazinejari where salmali=@y and code_g=8 and code_t2=1 and code_dy='0'", args:={"@y", y})
                Assert.True(line.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal(900000D, CDec(line.Rows(0)(0)))
            End Using
        Finally
            set_narmafzar.NoeMali = kind
        End Try
    End Sub

    ' The approved current expense, typed, saved on a date and sent to Excel ("مصوب هزینه های جاری",
    ' its administrative function chosen), goes to a workbook in the chosen folder named for the
    ' current expense, so it does not take the approved revenue's file.
    <Fact>
    Public Sub ApprovedCurrentExpenseGoesToItsOwnWorkbook()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "calriro-export-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            ClearBudget(y)
            Account(y, "حقوق کارکنان", 8, 1, 1, 1, 1)
            Dim seen = ClickThrough(w.Item("ثبتبوجهپیشنهادیToolStripMenuItem"), Sub(f) Press(f, "ButtonSabt"))
            Dim picker As FolderBrowserDialog = Nothing
            seen.AddRange(ClickThrough(w.Item("jariMosavab"),
                Sub(f)
                    Ctl(Of Control)(f, "ComboBoxEx1").Text = Member(f, "ComboItem2").Text
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(x) Bound(x, "code_g") = "8" AndAlso Bound(x, "code_t2") = "1").Cells(5)
                    Typing(g, "1200000")
                    TypeIn(f, "TextBoxX20", set_data.date_roze)
                    Press(f, "SaveToolStripButton")
                    picker = CType(Member(f, "FolderBrowserDialog1"), FolderBrowserDialog)
                    Press(f, "PrintToolStripButton")
                End Sub,
                Sub(d)
                    picker.SelectedPath = dir
                    d.DialogResult = DialogResult.OK
                End Sub))
            Dim files = IO.Directory.GetFiles(dir)
            Assert.True(files.Length = 1 AndAlso IO.Path.GetFileName(files(0)).Contains(" - بودجه مصوب هزینه جاری "), String.Join(", ", files) & " / " & String.Join(" / ", seen))
            Dim sheet As Object = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(files(0)).Sheets(1)
            Assert.Equal({"حقوق کارکنان", "1200000"}, {2, 6}.Select(Function(c) CStr(sheet.Cells(3, c).Text).Trim()).ToArray())
            ClearBudget(y)
        End Using
        IO.Directory.Delete(dir, True)
    End Sub

    ' A company that keeps its development budget in the new format (samat.formatjadisabtbodjeOmrani)
    ' gets Form_Budget_Omrani from "برآورد هزینه های عمرانی"; a digit typed in its date box leaves the
    ' focus in the box, and Enter hands it to the grid.
    <Fact>
    Public Sub DevelopmentBudgetDateBoxKeepsTheFocusWhileTyping()
        Using w = AccountingWindow.Open()
            ClearBudget(set_data.id_salmali)
            If Query("select * from samat where code_dy='0'").Rows.Count = 0 Then Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,code_a,code_sh,code_b,code_da,code_dy) values (0,0,'0','0','0','0','0')")
            Exec("update samat set formatjadisabtbodjeOmrani=1 where code_dy='0'")
            Try
                Dim typed As String = "", entered As String = "", name As String = ""
                Dim seen = ClickThrough(w.Item("OmraniPishnahadi"),
                    Sub(f)
                        name = f.Name
                        Dim box = Ctl(Of Control)(f, "TextBoxX20")
                        f.ActiveControl = box
                        Key(box, Keys.D1)
                        typed = f.ActiveControl.Name
                        Key(box, Keys.Enter)
                        entered = f.ActiveControl.Name
                    End Sub)
                Assert.True("Form_Budget_Omrani" = name, name & " / " & String.Join(" / ", seen))
                Assert.Equal({"TextBoxX20", "DataGridView1"}, {typed, entered})
            Finally
                Exec("update samat set formatjadisabtbodjeOmrani=0 where code_dy='0'")
            End Try
        End Using
    End Sub

    ' A development line approved again in the new format ("مصوب هزینه های عمرانی") after its
    ' proposed amendment was recorded has that amendment's details cleared, and the amendment is
    ' no longer marked recorded.
    <Fact>
    Public Sub ReapprovedDevelopmentLineLeavesNoAmendmentRecorded()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            ClearBudget(y)
            Exec("delete from budje_pishnahadi_hazineomrani where salmali=@y and code_dy='0'; delete from budje_pishnahadi_hazineomrani_manabetamin where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "احداث پارک", 8, 3, 1, 1, 1)
            Exec("insert into budje_date (salmali,sabt_pishnahadi,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,'0','0','0','0','0')", args:={"@y", y})
            Exec("insert into budje_pishnahadi_hazineomrani (salmali,code_g,code_k,code_m,code_t,code_t2,pi_sabt,ms_sabt,p_mt_sabt,p_mt_address,code_a,code_sh,code_b,code_da,code_dy) values (@y,8,3,1,1,1,1,1,1,N'پارک محله','0','0','0','0','0')", args:={"@y", y})
            If Query("select * from samat where code_dy='0'").Rows.Count = 0 Then Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,code_a,code_sh,code_b,code_da,code_dy) values (0,0,'0','0','0','0','0')")
            Exec("update samat set formatjadisabtbodjeOmrani=1 where code_dy='0'")
            Try
                Dim seen = ClickThrough(w.Item("OmraniMosavab"),
                    Sub(f)
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(x) Bound(x, "code_g") = "8" AndAlso Bound(x, "code_t2") = "1").Cells(2)
                        Typing(g, "700000")
                    End Sub)
                Dim line = Query("select p_mt_sabt, p_mt_address from budje_pishnahadi_hazineomrani where salmali=@y and code_g=8 and code_k=3 and code_t2=1 and code_dy='0'", args:={"@y", y})
                Assert.True(line.Rows.Count = 1, String.Join(" / ", seen))
                Assert.True("False/" = line.Rows(0)(0).ToString() & "/" & line.Rows(0)(1).ToString().Trim(), line.Rows(0)(0).ToString() & "/" & line.Rows(0)(1).ToString() & " / " & String.Join(" / ", seen))
            Finally
                Exec("update samat set formatjadisabtbodjeOmrani=0 where code_dy='0'")
                ClearBudget(y)
                Exec("delete from budje_pishnahadi_hazineomrani where salmali=@y and code_dy='0'; delete from budje_pishnahadi_hazineomrani_manabetamin where salmali=@y and code_dy='0'", args:={"@y", y})
                Exec("delete from tafsili_hasab2 where salmali=@y and code_g=8 and code_k=3 and code_m=1 and code_dy='0'; delete from tafsili_hasab where salmali=@y and code_g=8 and code_k=3 and code_m=1 and code_dy='0'", args:={"@y", y})
            End Try
        End Using
    End Sub
End Class
