Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The budget forms of the years before 1402: c2 picks the form (0..7 = forms 1..8), c1 the
    ''' stage (0 and 4 proposed, 1 approved, 2 proposed supplement, 3 approved supplement). Form 8,
    ''' the summary of revenue and credits, is the one these years have: Print8_1 (proposed),
    ''' Print8_2 (approved), Print8_3 (proposed supplement). Any other choice prints nothing and says so.
    ''' </summary>
    Private Sub print1()
        If c2.SelectedIndex = 7 Then
            Select Case c1.SelectedIndex
                Case 0, 4
                    Print8_1()
                    Exit Sub
                Case 1
                    Print8_2()
                    Exit Sub
                Case 2
                    Print8_3()
                    Exit Sub
            End Select
        End If
        Pmsgbox.ShowMessage(1, "این فرم برای سال های پیش از 1402 موجود نیست", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub
End Class
