' Builds a two-article accounting document in sanad1 and sanad2 from the values on
' Form_havala_masraf_dakhalia, then records its number on the matching havala_masraf_dakhali1 row.
' ne5 first reads the latest document date and the default code2 under code1 701 for the year, and
' stops with an error if the entered date is earlier or no default exists. It numbers the new
' document one past the current maximum code_s, then inserts the header, a debit article and an
' equal credit article. Every command shares Form_voroda.con, which must already be open because
' ExecuteNonQuery does not open it.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private Sub ne5()

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where  salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 701 & "  and   salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "pish_farz1")
        ' The dates are compared as text, so the order is right only when both use the same
        ' fixed-width layout: "1402/05/10" sorts before "1402/11/01".
        If Form_havala_masraf_dakhalia.TextBox2.Text < ds.Tables("sanad").Rows(0).Item(0).ToString Then
            Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        ' The default account is required because the credit article below reads its first row.
        If ds.Tables("pish_farz1").Rows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "!حساب پیش فرض برای سال مالی تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad11")
        Dim sanad As Integer
        ' MAX always returns one row, so this test always passes. When the year has no documents,
        ' the NULL value gives 0 through Val, so numbering starts at 1. A maximum of 57 gives 58.
        If ds.Tables("sanad11").Rows.Count > 0 Then
            sanad = (Val(ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1)
        Else
            sanad = 1

        End If
        Dim cmd1 As New SqlCommand
        cmd1.Connection = Form_voroda.con
        ' The header starts with taraz, sabt and sabt_gati all False. The articles below are
        ' joined to it through salmali and code_s.
        cmd1.CommandText = ("insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)")

        cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd1.Parameters.AddWithValue("@code_s", sanad)
        cmd1.Parameters.AddWithValue("@date", Form_havala_masraf_dakhalia.TextBox2.Text)
        cmd1.Parameters.AddWithValue("@sharh", "")
        cmd1.Parameters.AddWithValue("@taraz", False)
        cmd1.Parameters.AddWithValue("@sabt", False)
        cmd1.Parameters.AddWithValue("@sabt_gati", False)

        ' The writes run as separate commands with no transaction. If a later write fails, the
        ' rows already written stay in place.
        cmd1.ExecuteNonQuery()

        Dim cmd2 As New SqlCommand
        cmd2.Connection = Form_voroda.con
        ' Article r=1 is the debit side. TextBox6 is split so that "701123" gives code 701, code2
        ' 123 and code_hasab 701123.
        cmd2.CommandText = ("insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)")
        cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd2.Parameters.AddWithValue("@code_s", sanad)
        cmd2.Parameters.AddWithValue("@r", 1)
        cmd2.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_havala_masraf_dakhalia.TextBox6.Text)))
        cmd2.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_havala_masraf_dakhalia.TextBox6.Text), 1, 3)))
        cmd2.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_havala_masraf_dakhalia.TextBox6.Text), 4)))
        cmd2.Parameters.AddWithValue("@sharh_artical", Form_havala_masraf_dakhalia.TextBox3.Text)
        ' Thousands separators are removed before parsing: "1,250,000" becomes 1250000.
        cmd2.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_havala_masraf_dakhalia.TextBox4.Text, ",", "")))
        cmd2.Parameters.AddWithValue("@mablag_bas", 0)
        cmd2.Parameters.AddWithValue("@sh_atf", Form_havala_masraf_dakhalia.TextBox1.Text)
        cmd2.Parameters.AddWithValue("@noe_atf", "ح.م.د")


        cmd2.ExecuteNonQuery()

        Dim cmd22 As New SqlCommand
        cmd22.Connection = Form_voroda.con
        ' Article r=2 credits the same amount to account 701 plus the default code2, so the
        ' document balances. A code2 of "45" gives code_hasab 70145.
        cmd22.CommandText = ("insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)")
        cmd22.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd22.Parameters.AddWithValue("@code_s", sanad)
        cmd22.Parameters.AddWithValue("@r", 2)
        cmd22.Parameters.AddWithValue("@code_hasab", Val("701" + ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
        cmd22.Parameters.AddWithValue("@code", 701)
        cmd22.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
        cmd22.Parameters.AddWithValue("@sharh_artical", Form_havala_masraf_dakhalia.TextBox3.Text)

        cmd22.Parameters.AddWithValue("@mablag_bad", 0)
        cmd22.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_havala_masraf_dakhalia.TextBox4.Text, ",", "")))
        cmd22.Parameters.AddWithValue("@sh_atf", Form_havala_masraf_dakhalia.TextBox1.Text)
        cmd22.Parameters.AddWithValue("@noe_atf", "ح.م.د")

        cmd22.ExecuteNonQuery()

        Dim cmd3 As New SqlCommand
        cmd3.Connection = Form_voroda.con
        ' The havala is matched on the numeric value of TextBox1, the same text stored as sh_atf,
        ' so the document can be found from it.
        cmd3.CommandText = (" update havala_masraf_dakhali1 set sanad=@sanad where code_h='" & Val(Form_havala_masraf_dakhalia.TextBox1.Text) & "' and salmali=@salmali")
        cmd3.CommandType = CommandType.Text
        cmd3.Parameters.AddWithValue("@sanad", sanad)
        cmd3.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd3.ExecuteNonQuery()

        ds = Nothing
    End Sub

End Class
