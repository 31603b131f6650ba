Option Compare Text
Imports System.Data.SqlClient
Imports System.Drawing.Printing
' print of Form_ChapFish, the bank deposit slip that Form_Kh_Fish fills (bank account code_g..code_t2,
' TextBox1/TextBox2 the account's code and name, Mab the amount, Varizkonandea the depositor):
' it lays the slip out on the form, and with NoePrint set (printing from the grid, the form not
' shown) sends it to the printer.
Partial Public Class Form_ChapFish

    Private SlipText As New Label With {.Dock = DockStyle.Bottom, .Height = 220, .Font = New Font("Tahoma", 10), .RightToLeft = RightToLeft.Yes}

    Public Sub print()
        Dim cmd As New SqlCommand("select shomare_hesab, name_hesab, ShSheba from moshakhasat_bank where salmali=@salmali and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@g", Val(code_g))
        cmd.Parameters.AddWithValue("@k", Val(code_k))
        cmd.Parameters.AddWithValue("@m", Val(code_m))
        cmd.Parameters.AddWithValue("@t", Val(code_t))
        cmd.Parameters.AddWithValue("@t2", Val(code_t2))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        Dim bank As New DataTable
        Call New SqlDataAdapter(cmd).Fill(bank)
        Dim lines As New List(Of String)
        lines.Add("برگ واریز وجه")
        lines.Add("تاریخ : " & set_data.date_roze)
        lines.Add("بانک : " & Trim(TextBox1.Text) & " " & Trim(TextBox2.Text))
        If bank.Rows.Count > 0 Then
            lines.Add("شماره حساب : " & Trim(bank.Rows(0)("shomare_hesab").ToString) & "   نام صاحب حساب : " & Trim(bank.Rows(0)("name_hesab").ToString))
            If Trim(bank.Rows(0)("ShSheba").ToString) <> "" Then lines.Add("شماره شبا : " & Trim(bank.Rows(0)("ShSheba").ToString))
        End If
        lines.Add("مبلغ : " & Val(Mab).ToString("N0") & " ریال  (" & DateFunction.mablaghorofi(CStr(Val(Mab))) & " ریال)")
        lines.Add("واریز کننده : " & Varizkonandea)
        SlipText.Text = String.Join(Environment.NewLine, lines)
        If Not Controls.Contains(SlipText) Then Controls.Add(SlipText)
        If NoePrint Then
            Dim doc As New PrintDocument
            AddHandler doc.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                          e.Graphics.DrawString(SlipText.Text, SlipText.Font, Brushes.Black, e.MarginBounds, New StringFormat(StringFormatFlags.DirectionRightToLeft))
                                      End Sub
            Try
                doc.Print()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "چاپگر در دسترس نیست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

End Class
