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

    ''' <summary>"خالی کردن پایگاه داده" (tools menu, beside backup and restore): after the user confirms,
    ''' deletes every row of the payroll's tables (the p_ tables of the company database; the
    ''' accounting tables that share that database are left alone) and forgets the chosen fiscal year.</summary>
    Private Sub خالیکردنپایگاهدادهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles خالیکردنپایگاهدادهToolStripMenuItem.Click
        If Pmsgbox.ShowMessage(1, "آیا می خواهید همه اطلاعات حقوق و دستمزد حذف شود ؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, 0) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try
            Dim tables As DataTable = objDbfunctions.FunQry(" select TABLE_NAME from INFORMATION_SCHEMA.TABLES where TABLE_TYPE='BASE TABLE' ", ClsFunction.DataType.DataTable)
            For Each row As DataRow In tables.Rows
                Dim name As String = row(0).ToString
                If name.StartsWith("p_", StringComparison.OrdinalIgnoreCase) Then
                    objDbfunctions.FunQry(" delete from [" & name & "] ", ClsFunction.DataType.DataTable)
                End If
            Next
            id_salmali = 0
            ToolStripTextBox5.Text = ""
            ToolStripStatusLabel5.Text = ""
            Pmsgbox.ShowMessage(1, "پایگاه داده خالی شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
