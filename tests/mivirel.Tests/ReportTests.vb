Imports mivirel

' The warehouse's reports, each through its menu item and its own boxes and buttons.
Public Class ReportTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    ' What the report viewer was handed: the report's record selection.
    Private Shared Function Formula(viewer As Form) As String
        Return CStr(Member(Member(Member(viewer, "CrystalReportViewer1"), "ReportSource"), "RecordSelectionFormula"))
    End Function

    <Fact>
    Public Sub WarehouseReportPrintsTheReceiptsOfTheTabsWarehouse()
        Records.Base()
        WarehouseTests.ClearDocuments()
        Dim printed As String = Nothing, rows As DataTable = Nothing, named As String = Nothing
        Dim t = Answer()
        Try
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(), Sub(f) WarehouseTests.Receipt(f, 4, 2500, 2, 3000))
            ' The receipts tab with its default choices (receipts, summary), for the one warehouse.
            Within(Of Form_gozaresh_Anbardaria)(Sub() Item(Main, "گزارشانبارداریToolStripMenuItem1").PerformClick(),
                Sub(f)
                    CType(Member(f, "TabControl1"), DevComponents.DotNetBar.TabControl).SelectedTab = CType(Member(f, "TabItem3"), DevComponents.DotNetBar.TabItem)
                    ' The warehouse, from and to, picked with F1; its name shows beside its code.
                    For Each box In {"t1", "t3"}
                        Within(Of Form_entakhab_anbar_a1)(Sub() Press(Member(f, box), Keys.F1), Sub(p) Press(Member(p, "DataGridView1"), Keys.Enter))
                    Next
                    named = Txt(f, "t2")
                    Within(Of Form_gozaresh)(Sub() Click(f, "PrintToolStripButton"),
                        Sub(g)
                            printed = Formula(g)
                            rows = PrintedRows(g)
                        End Sub)
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Equal("انبار مرکزی", named)
        Assert.Contains("{g_anbar.code_a} =" & Anbar, printed)
        ' Receipt 1's two lines, as g_anbar holds them.
        Assert.Equal({"1|11|4|2500", "1|11|2|3000"}, rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", {"code_g", "code_k", "tadad", "mab_v"}.Select(Function(c) Trim(r(c) & "")))).ToArray())
    End Sub

    ' A parameter value the report was handed, as its header prints it.
    Friend Shared Function Parameter(viewer As Form, name As String) As String
        Dim fields = Member(Member(Member(Member(viewer, "CrystalReportViewer1"), "ReportSource"), "DataDefinition"), "ParameterFields")
        Return CStr(Member(fields.GetType().GetProperty("Item", {GetType(String)}).GetValue(fields, {name}), "CurrentValue"))
    End Function

    <Fact>
    Public Sub TransfersReportPrintsTheTransfersOfItsOriginWarehouseRange()
        Records.Base()
        WarehouseTests.ClearDocuments()
        Dim printed As String = Nothing, rows As DataTable = Nothing, from As String = Nothing, upTo As String = Nothing
        Dim t = Answer()
        Try
            ' A transfer of 3 bags of cement from the central warehouse (91) to a second one (92), made
            ' and registered through the transfer window after a receipt of 4 bags. The window keeps the
            ' last transfer it showed, so it starts afresh, as when the program has not opened it yet.
            Forget("Form_entegal_anbar_r1")
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(), Sub(f) WarehouseTests.Receipt(f, 4, 2500))
            Sql("insert into anbar (name, code, salmali) values (@p0, 92, @p1)", "انبار فرعی", CInt(Year))
            Within(Of Form_entegal_anbar_r1)(Sub() Item(Main, "انتقالبینانبارهاToolStripMenuItem1").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/20")
                    SetText(f, "TextBox6", CStr(Anbar))
                    SetText(f, "TextBox8", "92")
                    Press(Member(f, "TextBox8"), Keys.Enter)
                    Dim lines = CType(Member(f, "DataGridView1"), DataGridView)
                    Cell(lines, 0, 1, "11")
                    Cell(lines, 0, 4, 3)
                    Click(f, "SaveToolStripButton")
                End Sub)
            ' The transfers tab, its origin warehouses from 91 to 92, as typed in its from and to boxes.
            Within(Of Form_gozaresh_Anbardaria)(Sub() Item(Main, "گزارشانبارداریToolStripMenuItem1").PerformClick(),
                Sub(f)
                    CType(Member(f, "TabControl1"), DevComponents.DotNetBar.TabControl).SelectedTab = CType(Member(f, "TabItem2"), DevComponents.DotNetBar.TabItem)
                    SetText(f, "TextBox21", CStr(Anbar))
                    SetText(f, "TextBox19", "92")
                    Within(Of Form_gozaresh)(Sub() Click(f, "PrintToolStripButton"),
                        Sub(g)
                            printed = Formula(g)
                            rows = PrintedRows(g)
                            from = Parameter(g, "anbar_a")
                            upTo = Parameter(g, "anbar_ta")
                        End Sub)
                End Sub)
        Finally
            t.Stop()
            Forget("Form_entegal_anbar_r1")
        End Try
        Assert.Equal({CStr(Anbar), "92"}, {from, upTo})
        ' The one transfer line out of warehouse 91: 3 bags of item 11.
        Assert.Equal({Anbar & "|92|11|3"}, rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", {"code_a1", "code_a2", "code_k", "tadad"}.Select(Function(c) Trim(r(c) & "")))).ToArray())
        Assert.Contains("{entegal_anbar.code_a1} in " & Anbar & " to 92", printed)
    End Sub
End Class
