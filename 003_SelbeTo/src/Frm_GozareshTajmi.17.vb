Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The budget forms of the years before 1402: c2 picks the form (0..7 = forms 1..8), c1 the
    ''' stage (0 and 4 proposed, 1 approved, 2 proposed supplement, 3 approved supplement). Form 8,
    ''' the summary of revenue and credits, is the one these years have: Print8_1 (proposed),
    ''' Print8_2 (approved), Print8_3 (proposed supplement). Any other choice prints nothing and says so.
    ''' </summary>
    Private Sub print1()
        If c2.SelectedIndex <> 7 OrElse Not {0, 1, 2, 4}.Contains(c1.SelectedIndex) Then
            Pmsgbox.ShowMessage(1, "این فرم برای سال های پیش از 1402 موجود نیست", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Select Case c1.SelectedIndex
            Case 0, 4 : Print8_1()
            Case 1 : Print8_2()
            Case 2 : Print8_3()
        End Select
        ' Print8_* give the viewer the report; it is shown, or printed after confirmation, as the
        ' other budget forms are.
        If noe_print = "n" Then
            Form_gozaresh.ShowDialog()
        ElseIf Pmsgbox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            CType(Form_gozaresh.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).PrintToPrinter(1, True, 1, 1000)
        End If
    End Sub
End Class
