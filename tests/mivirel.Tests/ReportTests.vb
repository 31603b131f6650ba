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
End Class
