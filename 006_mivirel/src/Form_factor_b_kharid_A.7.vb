Imports System.Data.SqlClient

' The purchase return's date check (date1), after Form_factor_kharid_a.date1: the date must be a
' date inside the fiscal year; out of order against the neighbouring returns only informs; a date
' after today (Form_main.data1) needs a Yes.
Partial Public Class Form_factor_b_kharid_A

    Private Function date1() As Boolean
        If Not IsDate(ShamsiToMiladi(TextBox2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim tarikh As String = Trim(TextBox2.Text)
        Dim year As New DataTable
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT shoro,payan FROM sal_mali where code=@code", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@code", Val(codesalmali))
        da.Fill(year)
        If year.Rows.Count > 0 AndAlso (tarikh < Trim(year.Rows(0)(0).ToString) Or tarikh > Trim(year.Rows(0)(1).ToString)) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در سال مالی جاری نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim code As Integer = If(Trim(TextBox1.Text) = "", max_code(), CInt(Val(TextBox1.Text)))
        Dim before As Object = neighbour("SELECT max(date) FROM factor_b_kharid1 where code_f_b<@code and salmali=@salmali", code)
        Dim after As Object = neighbour("SELECT min(date) FROM factor_b_kharid1 where code_f_b>@code and salmali=@salmali", code)
        If before IsNot Nothing AndAlso tarikh < Trim(before.ToString) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ElseIf after IsNot Nothing AndAlso tarikh > Trim(after.ToString) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ElseIf tarikh > RTrim(Form_main.data1) Then
            Return Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes
        End If
        Return True
    End Function

    Private Function neighbour(ByVal sql As String, ByVal code As Integer) As Object
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@code", code)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim v As Object = cmd.ExecuteScalar()
        If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
        Return v
    End Function
End Class
