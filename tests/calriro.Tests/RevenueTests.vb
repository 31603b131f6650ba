Imports calriro

' Revenue: income slips, deposit slips shared among revenue accounts, and
' their voucher issued from the revenue review, through the accounting window's items. The revenue
' system is the product's, which Fensaro's sign-in hands on (set_narmafzar.system_daramad).
Public Class RevenueTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' "ثبت درآمد": Save keeps a new income slip with its date and narration.
    <Fact>
    Public Sub IncomeSlipIsSavedWithItsDateAndNarration()
        set_narmafzar.system_daramad = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from daramad1 where salmali=@y and code_dy='0'", args:={"@y", y})
                Dim seen = ClickThrough(w.Item("ثبتدرآمدToolStripMenuItem"),
                    Sub(f)
                        TypeIn(f, "t2", set_data.date_roze)
                        TypeIn(f, "t15", "عوارض نوسازی")
                        Press(f, "SaveToolStripButton")
                    End Sub)
                Dim slip = Query("select code_d,[date],sharh from daramad1 where salmali=@y and code_dy='0'", args:={"@y", y})
                Assert.True(slip.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal({"1", set_data.date_roze, "عوارض نوسازی"}, slip.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            End Using
        Finally
            set_narmafzar.system_daramad = False
        End Try
    End Sub

    ' "ثبت فیش": a deposit slip paid into a bank account picked with F1 is shared among revenue
    ' accounts (Enter on the bank opens the shares); "مرور درآمد" lists it, and the tick and
    ' "صدور سند" put it into a new voucher: the bank debited, the revenue credited.
    <Fact>
    Public Sub DepositSlipIsPostedFromTheRevenueReview()
        set_narmafzar.system_daramad = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim g As Integer = modPublic.CodeGDaramad
                Exec("delete from Fish where salmali=@y and code_dy='0'; delete from FishDaramad where salmali=@y and code_dy='0'; delete from daramad1 where salmali=@y and code_dy='0'", args:={"@y", y})
                Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
                Account(y, "بانک ملی جاری", 1, 11, 2, 1)
                Account(y, "عوارض ساختمان", g, 1, 1)
                Dim revenue As String = g & "01001"
                Dim seen = ClickThrough(w.Item("ثبتفیشToolStripMenuItem"),
                    Sub(f)
                        CType(Member(f, "Tdate"), ToolStripTextBox).Text = set_data.date_roze
                        TypeIn(f, "TMab", "1200000")
                        TypeIn(f, "TShFish", "5501")
                        TypeIn(f, "TvarizKonande", "حسن رضایی")
                        Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)
                        Key(Ctl(Of Control)(f, "TIdBank"), Keys.Enter)
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(d)
                        Dim grid = Ctl(Of DataGridView)(d, "DataGridView1")
                        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(1).Value & "") = revenue).Cells(0)
                        Typing(grid, "1200000")
                        Press(d, "ToolStripButton1")
                    End Sub)
                Dim slip = Query("select f.Id, f.MablageFish, d.code_g_daramad, d.mablag_chek from Fish f join FishDaramad d on d.id=f.Id and d.salmali=f.salmali and d.code_dy=f.code_dy where f.salmali=@y and f.code_dy='0'", args:={"@y", y})
                Assert.True(slip.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal({"1200000", CStr(g), "1200000"}, slip.Rows(0).ItemArray.Skip(1).Select(Function(v) Val(v.ToString()).ToString()).ToArray())
                Dim id As String = slip.Rows(0)("Id").ToString()
                Dim listed As String = ""
                seen = ClickThrough(w.Item("مروردرآمدToolStripMenuItem"),
                    Sub(f)
                        Dim grid = Ctl(Of DataGridView)(f, "GridEX1")
                        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(6).Value & "") = "فیش" AndAlso r.Cells(0).Value.ToString() = id)
                        listed = Val(row.Cells(3).Value & "") & "|" & Trim(row.Cells(6).Value & "")
                        grid.CurrentCell = row.Cells(5)
                        grid.BeginEdit(False)
                        CType(grid.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
                        grid.NotifyCurrentCellDirty(True)
                        grid.EndEdit()
                        Press(f, "ButtonSanad")
                    End Sub,
                    Sub(s) Press(s, "NewToolStripButton"))
                Assert.Equal("1200000|فیش", listed)
                Dim sanad = Query("select IdSanad from Fish where salmali=@y and Id=@id and code_dy='0'", args:={"@y", y, "@id", id}).Rows(0)(0).ToString()
                Dim lines = Query("select code_h, mab_bad, mab_bas from sanad2 where salmali=@y and code_s=@s and code_dy='0' order by r", args:={"@y", y, "@s", Val(sanad)})
                Assert.True(lines.Rows.Count = 2, sanad & ": " & String.Join(" / ", seen))
                Assert.Equal({"111002001 1200000 0", revenue & " 0 1200000"}, lines.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim() & " " & CDec(r(1)).ToString("0") & " " & CDec(r(2)).ToString("0")).ToArray())
            End Using
        Finally
            set_narmafzar.system_daramad = False
        End Try
    End Sub

    ' A deposit slip shared to its revenue account, opened again by typing its number, edited with
    ' its amount unchanged (the amount box left) and saved, keeps its revenue share.
    <Fact>
    Public Sub DepositSlipOpenedByItsNumberAndEditedKeepsItsRevenueShare()
        set_narmafzar.system_daramad = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from Fish where salmali=@y and code_dy='0'; delete from FishDaramad where salmali=@y and code_dy='0'", args:={"@y", y})
                Account(y, "بانک ملی جاری", 1, 11, 2, 1)
                Account(y, "عوارض ساختمان", modPublic.CodeGDaramad, 1, 1)
                Dim seen = ClickThrough(w.Item("ثبتفیشToolStripMenuItem"),
                    Sub(f)
                        CType(Member(f, "Tdate"), ToolStripTextBox).Text = set_data.date_roze
                        TypeIn(f, "TMab", "800000")
                        TypeIn(f, "TvarizKonande", "حسن رضایی")
                        Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)
                        Key(Ctl(Of Control)(f, "TIdBank"), Keys.Enter)
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(d)
                        Dim grid = Ctl(Of DataGridView)(d, "DataGridView1")
                        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(1).Value & "") = modPublic.CodeGDaramad & "01001").Cells(0)
                        Typing(grid, "800000")
                        Press(d, "ToolStripButton1")
                    End Sub)
                Dim id As String = Query("select Id from Fish where salmali=@y and code_dy='0'", args:={"@y", y}).Rows(0)(0).ToString()
                seen.AddRange(ClickThrough(w.Item("ثبتفیشToolStripMenuItem"),
                    Sub(f)
                        CType(Member(f, "TId"), ToolStripTextBox).Text = id
                        Press(f, "EditeBtn")
                        Raise(Ctl(Of Control)(f, "TMab"), "OnLeave", EventArgs.Empty)
                        Press(f, "SaveToolStripButton")
                    End Sub))
                Dim shares = Query("select mablag_chek from FishDaramad where salmali=@y and code_dy='0' and id=@id", args:={"@y", y, "@id", id})
                Assert.True(shares.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal(800000, Val(shares.Rows(0)(0).ToString()))
            End Using
        Finally
            set_narmafzar.system_daramad = False
        End Try
    End Sub
End Class
