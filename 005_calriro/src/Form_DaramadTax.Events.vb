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

    ''' <summary>
    ''' Place of receipt: F1 picks it (Form_entakhab_hasab_asli_vabaste, as on Form_sorataglam2), Up goes
    ''' back to the date, Enter/Down on to the buyer (TextBoxX4).
    ''' </summary>
    Private Sub TIdBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TIdBank.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_asli_vabaste.noe = 1
            Form_entakhab_hasab_asli_vabaste.ShowDialog()
        End If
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

    ''' <summary>
    ''' New (F2), and the form as it opens: a blank sheet dated today, as Form_sorataglam2.ne; the sheet
    ''' gets its number with its first line (Enter in the description).
    ''' </summary>
    Private Sub ne()
        id = 0
        For Each c As Control In New Control() {TextBox1, TextBox3, TIdBank, TNameBank, TextBoxX3, TextBoxX4, ShGarardad, t4, TextboxX_fensaro1, TextboxX_fensaro2, TextboxX_fensaro3, TextboxX_fensaro4, TextboxX_fensaro5, TextboxX_fensaro6}
            c.Text = ""
        Next
        TextBox2.Text = date_roze
        t4.Tag = ""
        ComboBox19.SelectedIndex = -1
        ComboBox1.SelectedIndex = -1
        DataGridView1.DataSource = Nothing
        g1 = 0 : k1 = 0 : m1 = 0 : t1 = 0 : t2 = 0
        gv = 0 : zv = 0 : mv1 = 0 : mv2 = 0 : mv3 = 0
        RSanad = 0
        For Each c As Control In New Control() {TextBox2, TIdBank, TextBoxX4, ComboBox19, ComboBox1, TextBox3}
            c.Enabled = True
        Next
        ActiveControl = TextBox2
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    Private Sub Form_DaramadTax_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ne()
    End Sub

    ''' <summary>The toolbar's keys, as on Form_soratvazyat: F2 new, F4 save, F5 delete, F6 print, F8 return.</summary>
    Private Sub Form_DaramadTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2 : ne()
            Case Keys.F4 : sabt()
            Case Keys.F5 : del()
            Case Keys.F6 : print()
            Case Keys.F8 : b_sabt()
        End Select
    End Sub

    ''' <summary>
    ''' A sheet number shown in TextBox1 (the new sheet insert numbers, or one typed) brings its lines
    ''' into the grid, as Form_soratvazyat's number box does.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        db_show()
    End Sub
End Class
