Imports Miritor

Partial Public Class PayrollTests
    ' "سند پرداخت حقوق" opened on a new payment: the year, month and kind of payment are open to the
    ' user, who picks them before choosing the staff.
    <Fact>
    Public Sub NewSalaryPaymentLeavesItsPeriodOpen()
        Dim locked As String = ""
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "PardakhteHogog")),
                Window(Of M_Frm_As_Pardakht_Hogog1A)(Sub(f)
                                                        locked = String.Join(",", {"t6", "c1", "c3"}.Where(Function(b) Not Field(Of Control)(f, b).Enabled))
                                                        f.Close()
                                                    End Sub))
        Assert.Equal("", locked)
    End Sub
End Class
