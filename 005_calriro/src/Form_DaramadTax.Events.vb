Option Compare Text

Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The designer makes the totals' boxes as TextboxX_fensaro1..6; the save and the print read the
    ''' payable total and the count as TextboxX_chekad4 and TextboxX_chekad6. Each pair is one
    ''' control: the constructor points the second name at it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        TextboxX_chekad4 = TextboxX_fensaro4
        TextboxX_chekad6 = TextboxX_fensaro6
    End Sub

    ''' <summary>
    ''' The button beside the voucher number (t4) opens that accounting voucher, as
    ''' Form_soratvazyat's ButtonX1 does.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If Val(t4.Text) > 0 Then
            If Not Form_sanad_ha1a.Visible Then Form_sanad_ha1a.ShowDialog()
        End If
    End Sub

    ''' <summary>Place of receipt: Up goes back to the date, Enter/Down on to the buyer (TextBoxX4).</summary>
    Private Sub TIdBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TIdBank.KeyDown
        If e.KeyCode = Keys.Up Then TextBox2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBoxX4.Focus()
    End Sub

    ''' <summary>
    ''' "Attach appendices": the scanned appendices of this sheet (TextBox1) in the attachments
    ''' form, kept apart from vouchers (Noe 0), the other sheets (1, 2) under Noe 3, the kind this
    ''' form's attached documents (Form_sanadmadark, noe 3) use.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If Val(TextBox1.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "برگه فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_zamayemS1.Noe = 3
        Form_zamayemS1.code_s = Val(TextBox1.Text)
        Form_zamayemS1.ShowDialog()
        Form_zamayemS1.Dispose()
    End Sub

End Class
