Imports System.Data.SqlClient

Partial Public Class Form_Havale_Anbar_magdari

    ''' <summary>
    ''' Whether the issue's date (TextBox2) may be registered, as the other vouchers check theirs
    ''' (Form_havala_masraf_dakhalia.data): a real date inside the fiscal year; a date out of order
    ''' with this warehouse's issues numbered before and after it is pointed out; a date after
    ''' today's (Form_main.data1) needs a Yes.
    ''' </summary>
    Private Function data() As Boolean
        Dim tarikh As String = ShamsiToMiladi(Trim(TextBox2.Text))
        If Not IsDate(tarikh) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim sal As New SqlCommand("SELECT shoro,payan FROM sal_mali where name=@name", Form_voroda.con)
        sal.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sal)
            da.Fill(dt)
        End Using
        If dt.Rows.Count < 1 OrElse Trim(TextBox2.Text) < Trim(dt.Rows(0)(0).ToString) OrElse Trim(TextBox2.Text) > Trim(dt.Rows(0)(1).ToString) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim cmd As New SqlCommand("SELECT max(date) FROM havale_a_m1 where code_a=@code_a and salmali=@salmali and cast(code_h as int)<@code", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.Parameters.AddWithValue("@code", If(Trim(TextBox1.Text) = "", max_code(), CInt(Val(TextBox1.Text))))
        Dim ghabl As Object = cmd.ExecuteScalar()
        cmd.CommandText = "SELECT min(date) FROM havale_a_m1 where code_a=@code_a and salmali=@salmali and cast(code_h as int)>@code"
        Dim baad As Object = cmd.ExecuteScalar()
        If ghabl IsNot Nothing AndAlso Not IsDBNull(ghabl) AndAlso IsDate(ShamsiToMiladi(Trim(ghabl.ToString))) AndAlso CDate(tarikh) < CDate(ShamsiToMiladi(Trim(ghabl.ToString))) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ElseIf baad IsNot Nothing AndAlso Not IsDBNull(baad) AndAlso IsDate(ShamsiToMiladi(Trim(baad.ToString))) AndAlso CDate(tarikh) > CDate(ShamsiToMiladi(Trim(baad.ToString))) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        If IsDate(ShamsiToMiladi(RTrim(Form_main.data1))) AndAlso CDate(tarikh) > CDate(ShamsiToMiladi(RTrim(Form_main.data1))) Then
            Return Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes
        End If
        Return True
    End Function
End Class
