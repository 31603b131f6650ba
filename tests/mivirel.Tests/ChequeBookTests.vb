Imports mivirel

' The customers' cheque book (Form_chek_moshtary_a), opened from the due-cheques reminder's button.
Public Class ChequeBookTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    <Fact>
    Public Sub CashBoxTabListsAReceivedChequeAndAllChequesGivesItsState()
        Connect()
        ' A new fiscal year: its falag_form row (the screen's lock) comes from the sal_mali trigger.
        Sql("delete from falag_form where salmali=@p0", CInt(Year))
        Sql("delete from sal_mali where code=@p0", CInt(Year))
        Sql("insert into sal_mali (code, name, shoro, payan) values (@p0, '1402', '1402/01/01', '1402/12/29')", CInt(Year))
        For Each register In {"chek_nazde_sandog", "chek_nazde_bank", "chek_vagozarshode_moshtary", "chek_vosoly_moshtary", "chek_bargashty"}
            Sql("delete from " & register & " where salmali=@p0", CInt(Year))
        Next
        Sql("insert into chek_nazde_sandog (salmali, r, mablag, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, code_pay, name_pay, code_chek) values (@p0, 1, 2500000, '778899', '1402/06/10', '1402/05/01', '4455', @p1, 12, @p2, 1)", CInt(Year), "ملی", "حسن رضایی")
        Dim cashBox As Object() = Nothing, all As Object() = Nothing, count As String = Nothing
        ' The book opens modal; it is loaded (its tabs' load buttons) and closed as a person would.
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of Form_chek_moshtary_a)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               Try
                                   Run(f, "Button46_Click", Nothing, EventArgs.Empty)
                                   Dim g1 = CType(Member(f, "DataGridView1"), DataGridView)
                                   If g1.Rows.Count > 0 Then cashBox = {g1.Rows(0).Cells(1).Value, g1.Rows(0).Cells(2).Value}
                                   count = Txt(f, "TextBox5")
                                   Run(f, "Button51_Click", Nothing, EventArgs.Empty)
                                   Dim g6 = CType(Member(f, "DataGridView6"), DataGridView)
                                   If g6.Rows.Count > 0 Then all = {g6.Rows(0).Cells(3).Value, g6.Rows(0).Cells(g6.Columns.Count - 1).Value}
                               Finally
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
        Run(DefaultForm("Form_sarreside_ch_ma"), "Button1_Click", Nothing, EventArgs.Empty)
        Assert.Equal("1", count)
        Assert.Equal({CObj(2500000.0), "778899"}, cashBox)
        Assert.Equal({CObj("778899"), "نزد صندوق"}, all)
        ' Closing the book releases its lock for the year.
        Assert.Equal(0, CInt(Sql("select chek_moshtary from falag_form where salmali=@p0", CInt(Year))))
    End Sub
End Class
