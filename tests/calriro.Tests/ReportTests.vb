Imports calriro

' A report shows the rows of its own source (the view its formula names) as the program prints it.
Public Class ReportTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' A voucher whose two lines are typed into the voucher window and saved, as a person does
    ' (VoucherLinesAreSavedAndTheVoucherPosted).
    Private Sub TypedVoucher(code_s As Integer, amount As Decimal)
        SeedVoucher(code_s, 0)
        Dim f As New Form_sanad_ha1a
        Try
            Showing(f)
            Ctl(Of Control)(f, "TextBox1").Text = code_s.ToString()
            Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
            For r As Integer = 0 To 1
                grid.CurrentCell = grid.Rows(r).Cells(5 + r)
                grid.Rows(r).Cells(1).Value = If(r = 0, "101001", "301001")
                grid.Rows(r).Cells(5 + r).Value = amount
                Invoke(f, "sabt2")
            Next
            Invoke(f, "db_show")
            AnsweringYes(Sub() Invoke(f, "sabt"))
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ' The voucher print ("مطابق باسند", previewed by the print button) shows the lines of the
    ' voucher printed, read from the vouchers' view, and none of another voucher.
    <Fact>
    Public Sub VoucherPrintShowsTheLinesOfThePrintedVoucher()
        SeedChart()
        Exec("delete from samat where code_dy='0'")
        Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,NMVariz,code_a,code_sh,code_b,code_da,code_dy) values (0,0,0,'0','0','0','0','0')")
        Exec("delete from sal_mali where code=@y and code_dy='0'", args:={"@y", Year})
        Exec("insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (@y,N'سال آزمایش','1403/01/01','1403/12/29','0','0','0','0','0')", args:={"@y", Year})
        TypedVoucher(611, 7000D)
        TypedVoucher(612, 9000D)
        Dim f As Form = DefaultForm("Form_chape_sanad2")
        Dim lines As DataTable = Nothing
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   For Each w As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       ' The report window's viewer shows each table of the report in a grid.
                                       Dim viewer = w.Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.GetType().Name = "CrystalReportViewer")
                                       If viewer IsNot Nothing Then
                                           Dim grids = viewer.Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)().Select(Function(p) p.Controls.OfType(Of DataGridView)().Single()).ToList()
                                           If grids.Count = 1 Then lines = CType(grids(0).DataSource, DataTable)
                                           seen.AddRange(viewer.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(0).Text & "=" & i.SubItems(1).Text))
                                       End If
                                       seen.Add(w.GetType().Name & ":" & String.Join("|", w.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                       w.Close()
                                   Next
                               End Sub
        Try
            Showing(f)
            Ctl(Of Control)(f, "TextBox1").Text = "611"
            Ctl(Of Control)(f, "TextBox2").Text = "611"
            timer.Start()
            Invoke(f, "PrintToolStripButton_Click", f, EventArgs.Empty)
        Finally
            timer.Stop()
            f.Hide()
        End Try
        Assert.True(lines IsNot Nothing, String.Join(" / ", seen))
        Dim got = lines.Rows.Cast(Of DataRow).Select(Function(r) r("code_s").ToString() & ":" & r("code_hk").ToString().Trim() & ":" & CDec(r("mab_bad")).ToString("0") & ":" & CDec(r("mab_bas")).ToString("0")).OrderBy(Function(x) x).ToArray()
        Assert.Equal({"611:101:7000:0", "611:301:0:7000"}, got)
    End Sub
End Class
