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
        Dim printed As String = Nothing
        Dim t = Answer()
        Try
            Within(Of Form_gozaresh_Anbardaria)(Sub() Item(Main, "گزارشانبارداریToolStripMenuItem1").PerformClick(),
                Sub(f)
                    CType(Member(f, "TabControl1"), DevComponents.DotNetBar.TabControl).SelectedTab = CType(Member(f, "TabItem3"), DevComponents.DotNetBar.TabItem)
                    CType(Member(f, "c2"), ComboBox).SelectedIndex = 0
                    CType(Member(f, "c1"), ComboBox).SelectedIndex = 0
                    SetText(f, "t1", CStr(Anbar))
                    SetText(f, "t2", "انبار مرکزی")
                    SetText(f, "t3", CStr(Anbar))
                    Within(Of Form_gozaresh)(Sub() Click(f, "PrintToolStripButton"), Sub(g) printed = Formula(g))
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Contains("{g_anbar.noe}='a'", printed)
        Assert.Contains("{g_anbar.code_a} =" & Anbar, printed)
    End Sub
End Class
