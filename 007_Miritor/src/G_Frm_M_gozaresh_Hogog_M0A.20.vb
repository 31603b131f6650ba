' Prints a payslip for each inner row of DataGridView1 after a Yes/No prompt, passing each row
' index to print_fish with "hame" and False.
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

#Region "Print"
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' With two or fewer rows, nothing prints and no prompt appears.
        If DataGridView1.Rows.Count > 2 Then
            ' Answering No stops before any payslip is printed.
            If Pmsgbox.ShowMessage(MsgboxPrefix.Info, "آیا می خواهید برای همه پرسنل انتخابی فیش حقوق چاپ شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' Row 0 and the last row are skipped, so with 5 rows only indexes 1 to 3 print.
            For i As Integer = 1 To DataGridView1.Rows.Count - 2
                print_fish(i, "hame", False)
            Next
        End If
    End Sub
#End Region
End Class
