' Posts accounting vouchers: a header row in sanad1 and article rows in sanad2, with each
' posting's inserts, updates and deletes run in one SqlTransaction on the shared connection
' Form_voroda.con. One routine builds a voucher for the checks ticked in Form_chek_sherkat_a's
' grid, with a debit and a credit article per check, a row in chek_bargashty_shercat and a delete
' from chek_vosolnashode_shercat. Two routines take the rows of Form_sanad_aftatahe_a's grid: one
' creates a new voucher numbered max(code_s)+1, the other adds articles to the voucher selected in
' DataGridView2. If any step fails, the transaction is rolled back and the error message is shown.
' Toolbar handlers close the form or call sabt.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Math
Imports System.Object
Imports Janus.Windows.GridEX
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports TextboxX_fensaroAll

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts one voucher for the checks ticked in Form_chek_sherkat_a.DataGridView1, meaning column
    ''' 7 equals "true". Each check gets a debit article against account 301 plus the pish_farz
    ''' code2, a credit article against the account in column 8, and a chek_bargashty_shercat row
    ''' linked to the voucher. The check is then removed from chek_vosolnashode_shercat. The voucher
    ''' date is Form_main.data1.
    ''' </summary>
    Private Sub ne_sabt_chek_shercat_bargasht1()

        Try

        Catch ex As Exception

        End Try
        Dim adp As SqlDataAdapter
        Dim ds As DataSet
        Dim sql_tarif_sanad As String
        adp = New SqlDataAdapter
        ds = New DataSet
        adp.SelectCommand = New SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        ' The SelectCommand keeps this @salmali parameter, so the later SELECTs on the same
        ' command reuse it without adding it again.
        adp.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where  salmali=@salmali"
        adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "sanad")
        sql_tarif_sanad = RTrim(Form_main.data1)
        ' Dates are compared as text, so the order is right only when stored dates and data1 share
        ' one fixed-width layout with the most significant part first. A date earlier than the
        ' latest voucher stops the posting before anything is written.
        If sql_tarif_sanad < ds.Tables("sanad").Rows(0)(0).ToString Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim i, i2 As Integer
            Dim code_s As Integer

            adp.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "sanad11")
            ' An aggregate MAX without GROUP BY always returns one row, so this branch runs even
            ' with no vouchers. The NULL result's text goes through Val to 0, and numbering then
            ' starts at 1.
            If ds.Tables("sanad11").Rows.Count > 0 Then
                code_s = Val(ds.Tables("sanad11").Rows(0)(0).ToString) + 1
            Else
                code_s = 1
            End If

            ' Everything from the header insert to the last delete runs in this transaction, so a
            ' failure on any check leaves none of the voucher, article or check-table changes
            ' behind.
            Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
            Try
            ' SqlClient rejects a command on a connection that has a pending local transaction
            ' unless the command is enlisted in it, so the shared adapter must get the transaction
            ' before its next Fill.
            adp.SelectCommand.Transaction = tr
            Dim comand1 As New SqlClient.SqlCommand
            comand1.Connection = Form_voroda.con
            comand1.Transaction = tr
            ' The header gets an empty sharh and false for taraz, sabt and sabt_gati; all articles
            ' below are written under the same code_s.
            comand1.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)"
            comand1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            comand1.Parameters.AddWithValue("@code_s", code_s)
            comand1.Parameters.AddWithValue("@date", sql_tarif_sanad)
            comand1.Parameters.AddWithValue("@sharh", "")
            comand1.Parameters.AddWithValue("@taraz", False)
            comand1.Parameters.AddWithValue("@sabt", False)
            comand1.Parameters.AddWithValue("@sabt_gati", False)
            comand1.ExecuteNonQuery()

            ' The current highest r in chek_bargashty_shercat is the base for numbering the rows
            ' added in the third loop.
            adp.SelectCommand.CommandText = "SELECT max(r) FROM  chek_bargashty_shercat  where   salmali=@salmali"
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "chek_vosoly_moshtary1")

            ' The pish_farz row with r 6 supplies the code2 suffix of the debit account. If that
            ' row is missing, Rows(0) throws and the whole posting is rolled back.
            adp.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where r=" & 6 & "  and   salmali=@salmali"
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(ds, "pish_farz1")


            i = 0
            i2 = 0

            ' Article number r is the grid index plus one, so unticked rows leave gaps. For
            ' example, ticking rows 0 and 2 of three gives debit articles r 1 and 3.
            For i = 0 To Form_chek_sherkat_a.DataGridView1.Rows.Count - 1
                If Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(7).Value = "true" Then
                    Dim comand2 As New SqlClient.SqlCommand
                    comand2.Connection = Form_voroda.con
                    comand2.Transaction = tr
                    comand2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    comand2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    comand2.Parameters.AddWithValue("@code_s", code_s)
                    comand2.Parameters.AddWithValue("@r", i + 1)
                    ' The full debit account code is "301" followed by the trimmed pish_farz
                    ' code2, while code and code2 hold the two parts separately.
                    comand2.Parameters.AddWithValue("@code_hasab", "301" & Trim(ds.Tables("pish_farz1").Rows(0)(0).ToString))
                    comand2.Parameters.AddWithValue("@code", 301)
                    comand2.Parameters.AddWithValue("@code2", Trim(ds.Tables("pish_farz1").Rows(0)(0).ToString))
                    comand2.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" & Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(2).Value.ToString)
                    comand2.Parameters.AddWithValue("@mablag_bad", Val(Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(1).Value.ToString))
                    comand2.Parameters.AddWithValue("@mablag_bas", 0)
                    comand2.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(2).Value.ToString))
                    comand2.Parameters.AddWithValue("@noe_atf", "برگشت چک-خ")
                    comand2.Parameters.AddWithValue("@code_chek", Val(Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(12).Value.ToString))
                    comand2.ExecuteNonQuery()
                End If
            Next


            ' When the first For loop ends, i equals Rows.Count, so r = i + i2 + 1 places every
            ' credit article after the highest possible debit number. With three grid rows,
            ' credits for rows 0, 1 and 2 get r 4, 5 and 6.
            For i2 = 0 To Form_chek_sherkat_a.DataGridView1.Rows.Count - 1
                If Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(7).Value = "true" Then
                    Dim comand21 As New SqlClient.SqlCommand
                    comand21.Connection = Form_voroda.con
                    comand21.Transaction = tr
                    comand21.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    comand21.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    comand21.Parameters.AddWithValue("@code_s", code_s)
                    comand21.Parameters.AddWithValue("@r", i + i2 + 1)
                    comand21.Parameters.AddWithValue("@code_hasab", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(8).Value.ToString))
                    ' The column 8 account text is split by position: its first three characters
                    ' become code and the rest, from the fourth character on, becomes code2. For
                    ' example, "30112" gives "301" and "12".
                    comand21.Parameters.AddWithValue("@code", Mid(Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(8).Value.ToString), 1, 3))
                    comand21.Parameters.AddWithValue("@code2", Mid(Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(8).Value.ToString), 4))
                    comand21.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" & Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(2).Value.ToString)
                    comand21.Parameters.AddWithValue("@mablag_bad", 0)
                    ' Each check's amount from column 1 is the debit in the first loop and the
                    ' credit here, so the voucher balances per ticked check.
                    comand21.Parameters.AddWithValue("@mablag_bas", Val(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(1).Value.ToString))
                    comand21.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(2).Value.ToString))
                    comand21.Parameters.AddWithValue("@noe_atf", "برگشت چک-خ")
                    comand21.Parameters.AddWithValue("@code_chek", Val(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(12).Value.ToString))
                    comand21.ExecuteNonQuery()
                End If
            Next

            ' This third pass goes over the same ticked rows. Each new chek_bargashty_shercat row
            ' is numbered as the previous maximum plus the grid index plus one, so with a maximum
            ' of 10, rows 0 and 2 get r 11 and 13.
            For i2 = 0 To Form_chek_sherkat_a.DataGridView1.Rows.Count - 1
                If Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(7).Value = "true" Then

                    Dim comand312 As New SqlClient.SqlCommand
                    comand312.Connection = Form_voroda.con
                    comand312.Transaction = tr
                    comand312.CommandText = "insert into chek_bargashty_shercat (salmali,r,mablag,sh_chek,date_chek,date_pay,code_bank,name_bank,code_daryaft,name_daryaft,pay,sanad_pay,sanad_bargasht,code_chek,code_k_b,code_m_b)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_pay,@code_bank,@name_bank,@code_daryaft,@name_daryaft,@pay,@sanad_pay,@sanad_bargasht,@code_chek,@code_k_b,@code_m_b)"
                    comand312.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    comand312.Parameters.AddWithValue("@r", Val(ds.Tables("chek_vosoly_moshtary1").Rows(0)(0).ToString) + i2 + 1)
                    comand312.Parameters.AddWithValue("@mablag", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(1).Value.ToString))
                    comand312.Parameters.AddWithValue("@sh_chek", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(2).Value.ToString))
                    comand312.Parameters.AddWithValue("@date_chek", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(3).Value.ToString))
                    comand312.Parameters.AddWithValue("@date_pay", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(4).Value.ToString))
                    comand312.Parameters.AddWithValue("@code_bank", Val(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(5).Value.ToString))
                    comand312.Parameters.AddWithValue("@name_bank", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(6).Value.ToString))
                    comand312.Parameters.AddWithValue("@code_daryaft", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(8).Value.ToString))
                    comand312.Parameters.AddWithValue("@name_daryaft", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(9).Value.ToString))
                    comand312.Parameters.AddWithValue("@pay", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(10).Value.ToString))
                    comand312.Parameters.AddWithValue("@sanad_pay", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(11).Value.ToString))
                    ' sanad_bargasht stores the new voucher number, which ties the check row to
                    ' the voucher created above.
                    comand312.Parameters.AddWithValue("@sanad_bargasht", code_s)
                    comand312.Parameters.AddWithValue("@code_chek", Val(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(12).Value.ToString))
                    comand312.Parameters.AddWithValue("@code_k_b", 103)
                    ' code_m_b is the numeric value of the column 5 bank code from its fourth
                    ' character on, while code_k_b is always 103.
                    comand312.Parameters.AddWithValue("@code_m_b", Val(Mid(Trim(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(5).Value.ToString), 4)))
                    comand312.ExecuteNonQuery()


                    Dim comand31 As New SqlClient.SqlCommand
                    comand31.Connection = Form_voroda.con
                    comand31.Transaction = tr
                    ' The check is deleted by its code_chek inside the same transaction, so it
                    ' leaves chek_vosolnashode_shercat only if the whole voucher commits.
                    comand31.CommandText = " delete from chek_vosolnashode_shercat where code_chek=@code_chek and salmali=@salmali"
                    comand31.Parameters.AddWithValue("@code_chek", CStr(Val(Form_chek_sherkat_a.DataGridView1.Rows(i2).Cells(12).Value.ToString)))
                    comand31.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    comand31.CommandType = CommandType.Text
                    comand31.ExecuteNonQuery()

                End If

            Next
            tr.Commit()
            Catch ex As Exception
                ' Rollback discards the header, articles and check-table changes, and Exit Sub
                ' also skips resetting TextBox13.
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ds = Nothing


            ' Runs only after a successful commit; TextBox13 is reset to 1.
            Form_chek_sherkat_a.TextBox13.Clear()
            Form_chek_sherkat_a.TextBox13.Text = 1

        End If
    End Sub

    ''' <summary>
    ''' Adds every row of Form_sanad_aftatahe_a.DataGridView1 as an article to the voucher selected
    ''' in DataGridView2, whose code_s is in column 0. It first checks that the voucher's date in
    ''' column 1 matches the date typed in TextBox3.
    ''' </summary>
    Private Sub sabt_sanad_eftatahea()

        If Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString) = Trim(Form_sanad_aftatahe_a.TextBox3.Text) Then
            ' New articles continue the voucher's existing numbering: with a current highest r of
            ' 5 and two grid rows, they get r 6 and 7.
            Dim code_s1 As Integer = Val(objDbfunctions.FunQry("SELECT max(r) FROM  sanad2  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
            Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
            Try
            Dim comand451 As New SqlClient.SqlCommand
            comand451.Connection = Form_voroda.con
            comand451.Transaction = tr
            ' The header's noe is set to 0 and sal to the number in TextBox1, inside the same
            ' transaction as the article inserts.
            comand451.CommandText = "update  sanad1 set noe=@noe,sal=@sal where  salmali=@salmali and code_s=@code_s "
            comand451.Parameters.AddWithValue("@noe", 0)
            comand451.Parameters.AddWithValue("@sal", Val(Form_sanad_aftatahe_a.TextBox1.Text))
            comand451.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            comand451.Parameters.AddWithValue("@code_s", CStr(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)))
            comand451.ExecuteNonQuery()
            ' Each grid row is inserted, with no tick filter: column 0 is the account code, column
            ' 2 the debit and column 3 the credit.
            For i = 0 To Form_sanad_aftatahe_a.DataGridView1.Rows.Count - 1

                Dim comand342 As New SqlClient.SqlCommand
                comand342.Connection = Form_voroda.con
                comand342.Transaction = tr
                comand342.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code,code2)values(@salmali,@code_s,@r,@code_hasab,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code,@code2)"
                comand342.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                comand342.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                comand342.Parameters.AddWithValue("@r", i + 1 + code_s1)
                comand342.Parameters.AddWithValue("@code_hasab", Trim(Form_sanad_aftatahe_a.DataGridView1.Rows(i).Cells(0).Value.ToString))
                comand342.Parameters.AddWithValue("@sharh_artical", "سند افتتاحیه")
                comand342.Parameters.AddWithValue("@mablag_bad", Val(Form_sanad_aftatahe_a.DataGridView1.Rows(i).Cells(2).Value.ToString))
                comand342.Parameters.AddWithValue("@mablag_bas", Val(Form_sanad_aftatahe_a.DataGridView1.Rows(i).Cells(3).Value.ToString))
                comand342.Parameters.AddWithValue("@sh_atf", 0)
                comand342.Parameters.AddWithValue("@noe_atf", "سند افتتاحیه")
                ' The account code is split by position and converted with Val: the first three
                ' characters give code and the rest gives code2.
                comand342.Parameters.AddWithValue("@code", Val(Trim(Mid(Form_sanad_aftatahe_a.DataGridView1.Rows(i).Cells(0).Value.ToString, 1, 3))))
                comand342.Parameters.AddWithValue("@code2", Val(Trim(Mid(Form_sanad_aftatahe_a.DataGridView1.Rows(i).Cells(0).Value.ToString, 4))))
                comand342.ExecuteNonQuery()
            Next
            tr.Commit()
            Catch ex As Exception
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Runs only after the commit; it shows the voucher number on the other form before the
            ' splash screen appears.
            Form_sanad_aftatahe_a.TextBox10.Text = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Try

                ' SplashScreen1 is shown modally with noe 2 and then disposed. Any error it raises
                ' is ignored, and the voucher is already committed at this point.
                SplashScreen1.noe = 2
                SplashScreen1.ShowDialog()
                SplashScreen1.Dispose()
            Catch ex As Exception
            End Try

        Else
            ' Reached when the selected voucher's date differs from TextBox3; nothing is written.
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Creates a new opening voucher numbered max(code_s)+1 for codesalmali, with one article per
    ''' row of Form_sanad_aftatahe_a.DataGridView1. It does so only if the date in TextBox3 is not
    ''' earlier than the latest stored voucher date.
    ''' </summary>
    Private Sub new_sabt_sanad_eftatahea()
        Dim adp As SqlDataAdapter
        Dim ds As DataSet


        adp = New SqlDataAdapter
        ds = New DataSet
        adp.SelectCommand = New SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        adp.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where  salmali=@salmali"
        adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "sanad")
        ' Dates are compared as text, as in the check voucher routine. On failure, focus returns
        ' to TextBox3 so the date can be corrected.
        If Trim(Form_sanad_aftatahe_a.TextBox3.Text) < ds.Tables("sanad").Rows(0)(0).ToString Then
            Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Form_sanad_aftatahe_a.ActiveControl = Form_sanad_aftatahe_a.TextBox3
        Else
            ' The maximum is kept in Form_sanad_aftatahe_a.dtab, and the new voucher number is one
            ' above it.
            Form_sanad_aftatahe_a.dtab = objDbfunctions.FunQry("select  max(code_s) from  sanad1 where salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
            Dim code_s As Integer
            If Form_sanad_aftatahe_a.dtab.Rows.Count > 0 Then
                code_s = Val(Form_sanad_aftatahe_a.dtab.Rows(0)(0).ToString) + 1
            Else
                code_s = 1
            End If

            Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
            Try
            Dim comand2 As New SqlClient.SqlCommand
            comand2.Connection = Form_voroda.con
            comand2.Transaction = tr
            ' Unlike the check voucher, this header is inserted with taraz true, noe 0, the sal
            ' from TextBox1 and a fixed Persian sharh.
            comand2.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati,noe,sal)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati,@noe,@sal)"
            comand2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            comand2.Parameters.AddWithValue("@code_s", code_s)
            ' TextBox10 shows the new number as soon as it is assigned and is set again after the
            ' commit.
            Form_sanad_aftatahe_a.TextBox10.Text = code_s
            comand2.Parameters.AddWithValue("@date", Trim(Form_sanad_aftatahe_a.TextBox3.Text))
            comand2.Parameters.AddWithValue("@sharh", "سند افتتاحیه")
            comand2.Parameters.AddWithValue("@taraz", True)
            comand2.Parameters.AddWithValue("@sabt", False)
            comand2.Parameters.AddWithValue("@sabt_gati", False)
            comand2.Parameters.AddWithValue("@noe", 0)
            comand2.Parameters.AddWithValue("@sal", Trim(Form_sanad_aftatahe_a.TextBox1.Text))
            comand2.ExecuteNonQuery()
            For i = 0 To Form_sanad_aftatahe_a.DataGridView1.Rows.Count - 1

                Dim comand21 As New SqlClient.SqlCommand
                comand21.Connection = Form_voroda.con
                comand21.Transaction = tr
                comand21.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code,code2)values(@salmali,@code_s,@r,@code_hasab,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code,@code2)"
                comand21.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                comand21.Parameters.AddWithValue("@code_s", code_s)
                ' Articles of a new voucher are numbered from 1 in grid order, and the account
                ' code is split into code and code2 the same way as in sabt_sanad_eftatahea.
                comand21.Parameters.AddWithValue("@r", i + 1)
                comand21.Parameters.AddWithValue("@code_hasab", Trim(Form_sanad_aftatahe_a.DataGridView1.Rows(i).Cells(0).Value.ToString))
                comand21.Parameters.AddWithValue("@sharh_artical", "سند افتتاحیه")
                comand21.Parameters.AddWithValue("@mablag_bad", Val(Form_sanad_aftatahe_a.DataGridView1.Rows(i).Cells(2).Value.ToString))
                comand21.Parameters.AddWithValue("@mablag_bas", Val(Form_sanad_aftatahe_a.DataGridView1.Rows(i).Cells(3).Value.ToString))
                comand21.Parameters.AddWithValue("@sh_atf", 0)
                comand21.Parameters.AddWithValue("@noe_atf", "سند افتتاحیه")
                comand21.Parameters.AddWithValue("@code", Val(Trim(Mid(Form_sanad_aftatahe_a.DataGridView1.Rows(i).Cells(0).Value.ToString, 1, 3))))
                comand21.Parameters.AddWithValue("@code2", Val(Trim(Mid(Form_sanad_aftatahe_a.DataGridView1.Rows(i).Cells(0).Value.ToString, 4))))
                comand21.ExecuteNonQuery()
            Next
            tr.Commit()
            Catch ex As Exception
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Form_sanad_aftatahe_a.TextBox10.Text = code_s
            ' The splash screen is shown only after the commit, and any error from it is
            ' swallowed.
            Try

                SplashScreen1.noe = 2
                SplashScreen1.ShowDialog()
                SplashScreen1.Dispose()
            Catch ex As Exception

            End Try
        End If
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Closes the form, like ToolStripButton2; this handler has no Handles clause here.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' ToolStripButton1 passes straight to sabt.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        sabt()
    End Sub
End Class
