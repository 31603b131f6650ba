''' <summary>Menu items of the payroll window that had no handler (shared/unhandled-events.md).</summary>
Partial Public Class Frm_Main_payroll

    ''' <summary>"مدیریت سال مالی": the payroll fiscal years (create, edit, choose).</summary>
    Private Sub ایجادسالمالیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ایجادسالمالیToolStripMenuItem.Click
        setNoeNarmafzar()
        set_data.LodeSalmali()
    End Sub

    ''' <summary>"مجوز مرخصی": leave permits.</summary>
    Private Sub مجوزمرخصیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مجوزمرخصیToolStripMenuItem.Click
        setNoeNarmafzar()
        D_Frm_Av_Morakhasi_Mojavez.ShowDialog()
        D_Frm_Av_Morakhasi_Mojavez.Dispose()
    End Sub

    ''' <summary>"اول دوره مرخصی": opening leave balances.</summary>
    Private Sub اولدورهمرخصیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اولدورهمرخصیToolStripMenuItem.Click
        setNoeNarmafzar()
        D_Frm_Av_Morakhasi_AvalDore.ShowDialog()
        D_Frm_Av_Morakhasi_AvalDore.Dispose()
    End Sub

    ''' <summary>"حکم انفرادی" under the deduction decrees: the same decree window.</summary>
    Private Sub انفرادیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انفرادیToolStripMenuItem.Click
        setNoeNarmafzar()
        F_Frm_Ev_Hokm_Kosor.ShowDialog()
        F_Frm_Ev_Hokm_Kosor.Dispose()
    End Sub

    ''' <summary>"گزارش حقوق": the monthly salary list and payslips, as the sidebar item.</summary>
    Private Sub محاسبهحقوقToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles محاسبهحقوقToolStripMenuItem.Click
        setNoeNarmafzar()
        G_Frm_M_gozaresh_Hogog01a.ShowDialog()
        G_Frm_M_gozaresh_Hogog01a.Dispose()
    End Sub
End Class
