Option Compare Text
' Print-menu handler of Form_Kh_Daryaft2 that its routine printsotodeh2_1 calls for.
Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "Contract with penalty, format 2": asks for the register number, date and name
    ''' (Form_Kh_Daryaft2PrintSotodeh, read by printsotodeh2_1), then prints the receipt t1.
    ''' </summary>
    Private Sub چاپقراردادباجریمهفرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپقراردادباجریمهفرمت2ToolStripMenuItem.Click
        Form_Kh_Daryaft2PrintSotodeh.code_d = Val(t1.Text)
        Form_Kh_Daryaft2PrintSotodeh.Noeprintsotodeh2 = 3
        Form_Kh_Daryaft2PrintSotodeh.ShowDialog()
        printsotodeh2_1()
    End Sub

End Class
