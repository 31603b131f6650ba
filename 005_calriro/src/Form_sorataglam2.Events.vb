Option Compare Text
Imports System.Data.SqlClient

' Handlers of Form_sorataglam2 that nothing joined, written after the same controls of its sibling
' Form_soratvazyat and after this form's own key order (TextBox2, TIdBank, TextBoxX4, ComboBox19).
Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    Private Sub TIdBank_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TIdBank.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_asli_vabaste.noe = 1
            Form_entakhab_hasab_asli_vabaste.ShowDialog()
        End If
        If e.KeyCode = Keys.Up Then TextBox2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBoxX4.Focus()
    End Sub

    ' The voucher view reads this sheet's voucher number (t4) as it opens.
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If Val(t4.Text) > 0 Then
            If Not Form_sanad_ha1a.Visible Then
                Form_sanad_ha1a.ShowDialog()
            End If
        End If
    End Sub

    ' The sheet's attachments; Form_soratvazyat keeps its own under Noe 2, these sheets under Noe 1.
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If Val(TextboxX_fensaro4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "برگه فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_zamayemS1.Noe = 1
            Form_zamayemS1.code_s = Val(TextBox1.Text)
            Form_zamayemS1.ShowDialog()
            Form_zamayemS1.Dispose()
        End If
    End Sub

    ' A sheet number shown in TextBox1 (the new sheet insert numbers, or one typed) brings the sheet
    ' into the form, as Form_soratvazyat's number box does.
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        db_show()
    End Sub

    ' An edited line, as its twin Form_DaramadTax keeps its own (Form_daramadTax.3.vb): a typed
    ' account code (column 2) takes its account; the quantity and unit price give the line's amount,
    ' net and payable; the line is saved (sabt2) and the header with it (sabt1).
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If Val(t4.Text) > 0 Then Exit Sub
        If e.ColumnIndex = 2 Then LineAccount(DataGridView1.CurrentRow, 14)
        LineAmounts()
        LinePlace(DataGridView1.CurrentRow, TIdBank.Text, g1, k1, m1, t1, t2)
        sabt2()
        sabt1()
    End Sub

    ''' <summary>
    ''' The account whose code was typed in column 2 of a line (hasab_kol, as its twin
    ''' Form_DaramadTax.test_code_hasab reads it) fills the five cells from first (14..18 here, 8..12
    ''' in Form_soratvazyat); an unknown code is cleared with the message that it does not exist.
    ''' </summary>
    Friend Shared Sub LineAccount(ByVal row As DataGridViewRow, ByVal first As Integer)
        Dim cmd As New SqlCommand("select code_g,code_k,code_m,code_t,code_t2 from hasab_kol where " & ShartCodeHesab & " salmali=@salmali and code_h=@code_h and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        cmd.Parameters.AddWithValue("@code_h", Trim(row.Cells(2).Value & ""))
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        If dt.Rows.Count < 1 Then
            row.Cells(2).Value = ""
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        For c As Integer = 0 To 4
            row.Cells(first + c).Value = Val(dt.Rows(0)(c).ToString)
        Next
    End Sub

    ''' <summary>
    ''' A line without a place of payment (receipt) of its own takes the sheet's, picked with F1 in
    ''' TIdBank (code in cell 22, levels in 26..30), where the sheet's voucher reads it (code_hp, code_gP..).
    ''' </summary>
    Friend Shared Sub LinePlace(ByVal row As DataGridViewRow, ByVal code_h As String, ByVal ParamArray codes() As Integer)
        If Val(row.Cells(26).Value & "") <> 0 Then Exit Sub
        row.Cells(22).Value = Trim(code_h)
        For c As Integer = 0 To 4
            row.Cells(26 + c).Value = codes(c)
        Next
    End Sub

    ''' <summary>
    ''' The current line's amount (quantity x unit price), net (less discount) and payable (net plus
    ''' value added); an empty quantity or price counts as 0, as sabt2 needs numbers there.
    ''' </summary>
    Private Sub LineAmounts()
        Dim row As DataGridViewRow = DataGridView1.CurrentRow
        Dim num = Function(i As Integer) CDec(Val(Replace(row.Cells(i).Value & "", ",", "")))
        row.Cells(7).Value = num(7)
        row.Cells(8).Value = num(8)
        row.Cells(9).Value = Math.Round(num(7) * num(8))
        row.Cells(11).Value = num(9) - num(10)
        row.Cells(13).Value = num(11) + num(12)
    End Sub
End Class
