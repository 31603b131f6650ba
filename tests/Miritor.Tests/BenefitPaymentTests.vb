Imports Miritor

Partial Public Class PayrollTests
    ' "سند پرداخت مزایا": a new payment of the year and month the user types and picks (Mordad of
    ' this year), its benefits chosen (انتخاب مزایا), which heads it; deleted again (حذف) so the
    ' window closes. The period boxes are open to the user on a new payment.
    <Fact>
    Public Sub NewBenefitPaymentIsHeadedWithThePickedMonth()
        Dim code As String = ""
        Dim head As DataTable = Nothing
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "سندپرداختمزایاToolStripMenuItem")),
                Window(Of M_Frm_As_Pardakht_Hogog1)(Sub(f)
                                                       For Each box As String In {"t6", "c1"}
                                                           Assert.True(Field(Of Control)(f, box).Enabled, box & " is locked on a new payment")
                                                       Next
                                                       Field(Of Control)(f, "t6").Text = CStr(Year)
                                                       Field(Of ComboBox)(f, "c1").SelectedIndex = 4
                                                       Click(f, "ButtonX1")
                                                   End Sub),
                Window(Of M_Frm_As_Pardakht_Hogog_mazaya)(Sub(f) f.Close()),
                Window(Of M_Frm_As_Pardakht_Hogog1)(Sub(f)
                                                       code = Field(Of Control)(f, "t1").Text
                                                       head = Query("select sal,mah from p_As_Pardakht_HogogMazya_sarbarg where code=@p0 and code_dy=@p1", Val(code), Scope)
                                                       Click(f, "ToolStripButton2")
                                                       f.Close()
                                                   End Sub))
        Assert.Equal(1, head.Rows.Count)
        Assert.Equal(Year, CInt(head.Rows(0)("sal")))
        Assert.Equal(5, CInt(head.Rows(0)("mah")))
    End Sub
End Class
