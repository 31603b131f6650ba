Imports mivirel

' Posting receipts to accounting (ثبت): a goods receipt taken from a purchase request whose line
' carries its accounts, listed by the posting window and posted to a voucher of the accounting
' database.
Public Class PostingTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    ''' <summary>Picks the account whose levels are g/k/m in the accounting part's account picker, as the user does (Enter on its row).</summary>
    Private Shared Sub PickAccount(p As Form, g As Integer, k As Integer, m As Integer)
        Dim list = CType(Member(p, "DataGridView1"), DataGridView)
        Dim row = list.Rows.Cast(Of DataGridViewRow).First(Function(r) Val(r.Cells(7).Value & "") = g AndAlso Val(r.Cells(8).Value & "") = k AndAlso Val(r.Cells(9).Value & "") = m)
        list.CurrentCell = row.Cells(1)
        Press(list, Keys.Enter)
    End Sub

    <Fact>
    Public Sub GoodsReceiptOfAPurchaseRequestIsPostedToAVoucher()
        Records.Base()
        For Each n In {"g_anbar1", "g_anbar2", "Darkhastkharid1", "Darkhastkharid2"}
            Sql("delete from " & n & " where salmali=@p0", CInt(Year))
        Next
        ' The accounting chart's expense account 8/1/1 and cash account 1/11/2, the year's vouchers none.
        For Each n In {"moein_hasab", "sanad1", "sanad2"}
            Accounts("delete from " & n & " where salmali=@p0", CInt(Year))
        Next
        For Each a In {({8, 1, 1, "80101"}), ({1, 11, 2, "11102"})}
            Accounts("insert into moein_hasab (salmali, code_g, code_k, code_m, name_m, code_h, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, @p3, @p4, @p4, '0', '0', '0', '0', '0')", CInt(Year), a(0), a(1), a(2), a(3))
        Next
        ' The company's setting that purchase requests carry their accounts, which Fensaro's start
        ' loads (Frm_tanzimatFensaro1.dt_show) from the system database.
        Dim sys = Fensaro.set_data.con_Sys
        If sys.State <> ConnectionState.Open Then
            sys.ConnectionString = "server=" & If(Environment.GetEnvironmentVariable("MIVIREL_TEST_SERVER"), "127.0.0.1") & "; database=Fensaro_Sys ;user id = fensaro ; password= "
            sys.Open()
        End If
        For Each q In {"delete from shercat where id=1", "insert into shercat (id, name, database_name, SabtDarkhatKharid) values (1, N'دهیاری نمونه', 'FensaroCompany', 1)"}
            Call New System.Data.SqlClient.SqlCommand(q, sys).ExecuteNonQuery()
        Next
        Run(DefaultForm("Frm_tanzimatFensaro1", GetType(Fensaro.Frm_tanzimatFensaro1)), "dt_show")
        Dim seen As New List(Of String), listed As Integer
        Dim t = Answer(seen)
        Try
            ' Purchase request 22: 5 bags of item 11, charged to 8/1/1 and paid from 1/11/2.
            Within(Of Form_DarkhastKharid1)(Sub() Item(Main, "درخواستخریدToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "t2", "1402/06/01")
                    SetText(f, "t3", "1011")
                    SetText(f, "t5", "1012")
                    SetText(f, "t1", "22")
                    Press(Member(f, "t1"), Keys.Enter)
                    ' The place of payment, picked with F1.
                    Within(Of calriro.Form_entakhab_hasab_pardakht)(Sub() Press(Member(f, "tt1"), Keys.F1), Sub(p) PickAccount(p, 1, 11, 2))
                    Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
                    Cell(grid, 0, 1, "11")
                    Cell(grid, 0, 4, 5)
                    ' Enter on the price goes on to the expense account, and Enter there to the
                    ' paying account: each opens the account picker.
                    Within(Of calriro.Form_entakhab_hasab_pardakht)(Sub() Cell(grid, 0, 5, 2600), Sub(p) PickAccount(p, 8, 1, 1))
                    Within(Of calriro.Form_entakhab_hasab_pardakht)(Sub() Press(grid, Keys.Enter), Sub(p) PickAccount(p, 1, 11, 2))
                    Click(f, "SaveToolStripButton")
                End Sub)
            ' Goods receipt 1 of the warehouse, its line taken from the request's.
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(),
                Sub(f)
                    Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
                    SetText(f, "TextBox2", "1402/06/05")
                    SetText(f, "TextBox15", "خرید طبق درخواست")
                    Press(Member(f, "TextBox15"), Keys.Enter)
                    grid.CurrentCell = grid.Rows(0).Cells(1)
                    Within(Of Form_entakhab_DarkhatA)(Sub() Press(grid, Keys.F1),
                        Sub(p)
                            Dim list = CType(Member(p, "GridEX1"), DataGridView)
                            list.CurrentCell = list.Rows(0).Cells(0)
                            Press(list, Keys.Enter)
                        End Sub)
                    Cell(grid, 0, 9, 2600)
                    Click(f, "SaveToolStripButton")
                End Sub)
            ' The posting window lists the unposted receipts; the receipt ticked is posted through the voucher window's New.
            Within(Of Form_SabtRisidDarSanad)(Sub() Item(Main, "ثبتToolStripMenuItem").PerformClick(),
                Sub(f)
                    CType(Member(f, "ComboBox3"), ComboBox).SelectedIndex = 2
                    Dim grid = CType(Member(f, "GridEX1"), DataGridView)
                    listed = grid.Rows.Count
                    grid.CurrentCell = grid.Rows(0).Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "entakhab").Index)
                    grid.CurrentCell.Value = True
                    Within(Of calriro.Form_sabt_sanada)(Sub() Click(f, "SaveToolStripButton"), Sub(v) Click(v, "NewToolStripButton"))
                End Sub)
        Finally
            t.Stop()
            Call New System.Data.SqlClient.SqlCommand("delete from shercat where id=1", sys).ExecuteNonQuery()
            Fensaro.set_data.SabtDarkhatKharid = ""
        End Try
        ' Each window closes once registered.
        Assert.DoesNotContain(seen, Function(m) m.Contains("ثبت نشده است"))
        Assert.Equal(1, listed)
        Assert.Equal(8, CInt(Sql("select g1 from Darkhastkharid2 where salmali=@p0 and code_g=22", CInt(Year))))
        ' Voucher 1, dated as the receipt: 13,000 (5 x 2,600) debited to 8/1/1 and credited to 1/11/2, under the receipt's number.
        Assert.Equal(1, CInt(Sql("select code_s from g_anbar1 where salmali=@p0 and noe='a' and code_g=1", CInt(Year))))
        Assert.Equal("1402/06/05", Accounts("select date_s from sanad1 where salmali=@p0 and code_s=1", CInt(Year)).ToString().Trim())
        Dim lines = String.Join("|", From r In {1, 2} Select Accounts("select cast(code_g as nvarchar(9)) + '/' + cast(code_k as nvarchar(9)) + '/' + cast(code_m as nvarchar(9)) + ':' + cast(cast(mab_bad as int) as nvarchar(20)) + ':' + cast(cast(mab_bas as int) as nvarchar(20)) + ':' + cast(sh_atf as nvarchar(9)) + ':' + noe_atf from sanad2 where salmali=@p0 and code_s=1 and r=@p1", CInt(Year), r))
        Assert.Equal("8/1/1:13000:0:1:قبض انبار" & Anbar & "|1/11/2:0:13000:1:قبض انبار" & Anbar, lines)
    End Sub
End Class
