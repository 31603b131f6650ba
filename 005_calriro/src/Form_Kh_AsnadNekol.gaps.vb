Option Compare Text
Imports System.Data.SqlClient
' Handlers of Form_Kh_AsnadNekol (dishonoured cheques, daryaft1kh Noe 3) that its key handler calls but no file held:
' Save posts the document through Form_sabt_sanada, as the other treasury forms do; ToolStripButton3
' takes the posting back as b_sabt does on Form_Kh_Pardakht1.
Partial Public Class Form_Kh_AsnadNekol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts document TextBoxX1 through the voucher dialog (Form_sabt_sanada, which writes the
    ''' voucher and stores its number on the daryaft1kh header), refused once the year's books
    ''' are closed, when the document already has a voucher (t4) or has no ticked cheque.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If KhBooksClosed() Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(t4.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBoxX1.Text) = "" Or Val(Replace(t2.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات کامل وارد نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_sabt_sanada.ShowDialog()
        DgShowKoli()
    End Sub

    ''' <summary>
    ''' Takes the posting of document TextBoxX1 back: its lines (sh_atf = the document, noe_atf =
    ''' نکول) leave voucher t4 and the header forgets the voucher. A voucher already made
    ''' permanent (sabt_m) must be taken back on the voucher itself first.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If ToolStripButton3.Enabled = False Then Exit Sub
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If KhBooksClosed() Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("select sabt_m from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddKhKeys(cmd)
        Dim sabt_m As Object = cmd.ExecuteScalar()
        If sabt_m IsNot Nothing AndAlso Not IsDBNull(sabt_m) AndAlso CBool(sabt_m) Then
            Pmsgbox.ShowMessage(1, "  سند شماره  " & t4.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBoxX1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd.CommandText = "delete from sanad2 where code_s=@code_s and sh_atf=@sh_atf and noe_atf=@noe_atf and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd.Parameters.AddWithValue("@sh_atf", Val(TextBoxX1.Text))
        cmd.Parameters.AddWithValue("@noe_atf", "نکول")
        cmd.ExecuteNonQuery()
        cmd.CommandText = "update daryaft1kh set sanad='' where Noe=3 and code_d=@sh_atf and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da"
        cmd.ExecuteNonQuery()
        t4.Text = ""
        SaveToolStripButton.Enabled = True
        ToolStripButton3.Enabled = False
        DgShowKoli()
    End Sub

    Private Sub AddKhKeys(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_s", Val(t4.Text))
        cmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
    End Sub

    ''' <summary>True once the fiscal year's books are closed (a noe 1 or 2 voucher exists).</summary>
    Private Function KhBooksClosed() As Boolean
        Dim cmd As New SqlCommand("select count(*) from sanad where (noe='1' or noe='2') and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddKhKeys(cmd)
        Return Val(cmd.ExecuteScalar().ToString) > 0
    End Function

End Class
