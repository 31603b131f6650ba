' Posts the two year-end closing vouchers of an accounting year. sabt2 writes a noe 1 voucher from
' DataGridView1 plus up to three fixed lines taken from TextBox1 to TextBox6, and sabt3 writes a
' noe 2 voucher from DataGridView2. Each routine checks that its voucher box is still empty, that
' no unposted documents remain and that its voucher type does not yet exist for the year, then
' asks for confirmation. The header goes to sanad1 and one article per line goes to sanad2, all
' inside one transaction on Form_voroda.con, which must already be open. FunQrySalmali runs every
' lookup and the final sabt_gati update for the year held in codesalmali, while the TextChanged
' handlers keep the amount boxes in thousands-separated form.
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Form_bastan_hasab_a
    Inherits System.Windows.Forms.Form

    Dim con As SqlClient.SqlConnection
    ''' <summary>
    ''' Result tables shared by sabt2 and sabt3; each call replaces their contents with fresh query
    ''' results.
    ''' </summary>
    Dim dtab2 As DataTable
    Dim dtab4 As DataTable

    ''' <summary>
    ''' TextBox12 holds the date written to the noe 1 voucher and TextBox13 the date of the noe 2
    ''' voucher; both are trimmed and stored as entered.
    ''' </summary>
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Column that every header click, header double click and divider double click on
    ''' DataGridView2 sorts by, ascending.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn


#Region " بستن حسابهای موقت "
    ''' <summary>
    ''' Writes the noe 1 closing voucher. TextBox10 acts as the posted flag: empty or zero means
    ''' nothing is posted yet, and after a successful run it holds the new voucher number, so a
    ''' second run only shows the already-posted message.
    ''' </summary>
    Private Sub sabt2()
        If Val(TextBox10.Text) = 0 Then
            Try

            Catch ex As Exception
            End Try
            ' With no rows in DataGridView1 the routine does nothing and shows no message.
            If DataGridView1.Rows.Count > 0 Then
                dtab4 = FunQrySalmali("select  max(date) from  sanad1 where    salmali=@salmali")
                ' Each query returns the current year's rows that are still unposted or have no
                ' voucher number; only sanad1 and the seven document tables tested below can block
                ' the closing.
                dtab2 = FunQrySalmali("select  code_s from  sanad1 where  (sabt=0 or sabt is null) AND salmali=@salmali")
                Dim dtab5, dtab6, dtab7, dtab8, dtab9, dtab10, dtab11, dtab12, db As DataTable
                dtab5 = FunQrySalmali("select  code_f from  factor_kharid1 where  (sh_sanad='0' or sh_sanad is null) AND salmali=@salmali")
                dtab6 = FunQrySalmali("select  code_f_b from  factor_b_kharid1 where  (sh_sanad='0' or sh_sanad is null) AND salmali=@salmali")
                dtab7 = FunQrySalmali("select  code_f_f from  factor_forosh1 where  (sanad='0' or sanad is null) AND salmali=@salmali")
                dtab8 = FunQrySalmali("select  code_f_b_f from  factor_b_forosh1 where  (sh_sanad='0' or sh_sanad is null) AND salmali=@salmali")
                dtab9 = FunQrySalmali("select  code_p from  pardakht1 where  (sanad='0' or sanad is null) AND salmali=@salmali")
                dtab10 = FunQrySalmali("select  code_h from  havala_masraf_dakhali1 where  (sanad='0' or sanad is null) AND salmali=@salmali")
                dtab11 = FunQrySalmali("select  code_d from  daryaft1 where  (sanad='0' or sanad is null) AND salmali=@salmali")
                dtab12 = FunQrySalmali("select  code from  entegal_anbar where  (sabt='0' or sabt is null) AND salmali=@salmali")
                db = FunQrySalmali("select  code from  mojode_aval_dore where  (sabt='0' or sabt is null) AND salmali=@salmali")
                Dim dtab3, dtab22, dtab32, dtab42 As DataTable

                dtab3 = FunQrySalmali("select  sabt_chek_aval_m_n_s from  falag_form where  (sabt_chek_aval_m_n_s='0' or sabt_chek_aval_m_n_s is null) AND salmali=@salmali")
                dtab22 = FunQrySalmali("select  sabt_chek_aval_sh from  falag_form where  (sabt_chek_aval_sh='0' or sabt_chek_aval_sh is null) AND salmali=@salmali")
                dtab32 = FunQrySalmali("select  sabt_chek_aval_m_n_b from  falag_form where  (sabt_chek_aval_m_n_b='0' or sabt_chek_aval_m_n_b is null) AND salmali=@salmali")
                dtab42 = FunQrySalmali("select  sabt_chek_aval_m_v from  falag_form where  (sabt_chek_aval_m_v='0' or sabt_chek_aval_m_v is null) AND salmali=@salmali")


                ' Any such row stops the routine before confirmation. For example, one
                ' factor_kharid1 row with sh_sanad null gives dtab5 one row and the error message,
                ' and nothing is written.
                If dtab2.Rows.Count > 0 Or dtab5.Rows.Count > 0 Or dtab6.Rows.Count > 0 Or dtab7.Rows.Count > 0 Or dtab8.Rows.Count > 0 Or dtab9.Rows.Count > 0 Or dtab10.Rows.Count > 0 Or dtab11.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "اسناد ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                ElseIf (Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes) Then

                    Dim table As New DataTable()
                    ' A noe 1 voucher may exist only once per year, so an earlier closing stops
                    ' the routine here, after confirmation but before any insert.
                    table = FunQrySalmali(" select code_s from sanad1 where salmali=@salmali and noe =1 ")

                    If table.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "حسابهای موقت بسته شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Sub
                    End If

                    Dim code_s As Integer
                    ' MAX over sanad1 always returns one row. With no vouchers its value is NULL,
                    ' ToString gives an empty string, Val gives 0, and code_s becomes 1; with
                    ' vouchers numbered up to 41 the new voucher is 42. The number is read before
                    ' the transaction starts, so it holds only if no other voucher is numbered
                    ' before the commit.
                    dtab = FunQrySalmali("select  max(code_s) from  sanad1 where salmali=@salmali")
                    If dtab.Rows.Count > 0 Then
                        code_s = Val(dtab.Rows(0).Item(0).ToString) + 1
                    Else
                        code_s = 1
                    End If

                    Dim dtabs As New SqlClient.SqlCommand
                    dtabs.Connection = Form_voroda.con

                    ' The header is stored with taraz and sabt true, sabt_gati false and noe 1;
                    ' noe 1 is the value the check above and sabt3 look for.
                    dtabs.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati,noe)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati,@noe)"

                    dtabs.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    dtabs.Parameters.AddWithValue("@code_s", code_s)
                    ' The voucher number is shown before any insert runs. If an insert then fails,
                    ' the inserts are rolled back and the box is cleared again, so the guard above,
                    ' which reads this box, lets the closing be posted again.
                    TextBox10.Text = code_s
                    If code_s = 1 Then
                        dtabs.Parameters.AddWithValue("@date", Trim(TextBox12.Text))
                    Else
                        dtabs.Parameters.AddWithValue("@date", Trim(TextBox12.Text))
                    End If

                    dtabs.Parameters.AddWithValue("@sharh", "بابت بستن حسابهای موقت")
                    dtabs.Parameters.AddWithValue("@taraz", True)
                    dtabs.Parameters.AddWithValue("@sabt", True)
                    dtabs.Parameters.AddWithValue("@sabt_gati", False)
                    dtabs.Parameters.AddWithValue("@noe", 1)
                    ' BeginTransaction needs the shared connection to be open. Every command after
                    ' this is given tr, because SqlClient will not run a command on a connection
                    ' with a pending local transaction unless the command carries that
                    ' transaction.
                    Dim tr As SqlClient.SqlTransaction = Form_voroda.con.BeginTransaction()
                    dtabs.Transaction = tr
                    Try
                    dtabs.ExecuteNonQuery()


                    Dim r As Integer
                    ' Articles are numbered from 1. Cells(0) supplies the account code, Cells(2)
                    ' mablag_bad and Cells(3) mablag_bas.
                    For r = 0 To DataGridView1.Rows.Count - 1
                        Dim dtabs1 As New SqlClient.SqlCommand
                        dtabs1.Connection = Form_voroda.con
                        dtabs1.Transaction = tr
                        dtabs1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code,code2)values(@salmali,@code_s,@r,@code_hasab,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code,@code2)"
                        dtabs1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        dtabs1.Parameters.AddWithValue("@code_s", code_s)
                        dtabs1.Parameters.AddWithValue("@r", r + 1)
                        ' A cell with no value throws here, and the Catch below then rolls back
                        ' the header and any articles already written.
                        dtabs1.Parameters.AddWithValue("@code_hasab", Trim(DataGridView1.Rows(r).Cells(0).Value.ToString))
                        dtabs1.Parameters.AddWithValue("@sharh_artical", "بابت بستن حسابهای موقت")
                        dtabs1.Parameters.AddWithValue("@mablag_bad", Val(DataGridView1.Rows(r).Cells(2).Value.ToString))
                        dtabs1.Parameters.AddWithValue("@mablag_bas", Val(DataGridView1.Rows(r).Cells(3).Value.ToString))
                        dtabs1.Parameters.AddWithValue("@sh_atf", 0)
                        dtabs1.Parameters.AddWithValue("@noe_atf", "")
                        ' The account code is split after its third character: "5021" gives code
                        ' 502 and code2 1, and "50210007" gives 502 and 10007.
                        dtabs1.Parameters.AddWithValue("@code", Val(Trim(Mid(DataGridView1.Rows(r).Cells(0).Value.ToString, 1, 3))))
                        dtabs1.Parameters.AddWithValue("@code2", Val(Trim(Mid(DataGridView1.Rows(r).Cells(0).Value.ToString, 4))))
                        dtabs1.ExecuteNonQuery()
                    Next
                    ' After the For loop r equals the row count, so with three grid rows the
                    ' articles are numbered 1 to 3 and the fixed lines take 4, 5 and 6 from r+1,
                    ' r+2 and r+3. A fixed line whose two boxes are both zero or empty is not
                    ' written, and its number stays unused. Commas are removed before Val, which
                    ' stops at the first comma, so "1,200" would otherwise read as 1.
                    If Val(Replace(TextBox1.Text, ",", "")) > 0 Or Val(Replace(TextBox2.Text, ",", "")) > 0 Then
                        Dim dtabs2 As New SqlClient.SqlCommand
                        dtabs2.Connection = Form_voroda.con
                        dtabs2.Transaction = tr
                        dtabs2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code,code2)values(@salmali,@code_s,@r,@code_hasab,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code,@code2)"
                        dtabs2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        dtabs2.Parameters.AddWithValue("@code_s", code_s)
                        dtabs2.Parameters.AddWithValue("@r", r + 1)
                        ' This line always posts to account 5021, with code 502 and code2 1
                        ' entered directly rather than split from the code.
                        dtabs2.Parameters.AddWithValue("@code_hasab", 5021)
                        dtabs2.Parameters.AddWithValue("@sharh_artical", "بابت بستن حسابهای موقت")
                        dtabs2.Parameters.AddWithValue("@mablag_bad", Val(Replace(TextBox1.Text, ",", "")))
                        dtabs2.Parameters.AddWithValue("@mablag_bas", Val(Replace(TextBox2.Text, ",", "")))
                        dtabs2.Parameters.AddWithValue("@sh_atf", 0)
                        dtabs2.Parameters.AddWithValue("@noe_atf", "")
                        dtabs2.Parameters.AddWithValue("@code", 502)
                        dtabs2.Parameters.AddWithValue("@code2", 1)
                        dtabs2.ExecuteNonQuery()

                    End If

                    ' TextBox3 and TextBox4 post to account 5031 with code 503 and code2 1.
                    If Val(Replace(TextBox3.Text, ",", "")) > 0 Or Val(Replace(TextBox4.Text, ",", "")) > 0 Then
                        Dim dtabs4 As New SqlClient.SqlCommand
                        dtabs4.Connection = Form_voroda.con
                        dtabs4.Transaction = tr
                        dtabs4.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code,code2)values(@salmali,@code_s,@r,@code_hasab,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code,@code2)"
                        dtabs4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        dtabs4.Parameters.AddWithValue("@code_s", code_s)
                        dtabs4.Parameters.AddWithValue("@r", r + 2)
                        dtabs4.Parameters.AddWithValue("@code_hasab", 5031)
                        dtabs4.Parameters.AddWithValue("@sharh_artical", "بابت بستن حسابهای موقت")
                        dtabs4.Parameters.AddWithValue("@mablag_bad", Val(Replace(TextBox3.Text, ",", "")))
                        dtabs4.Parameters.AddWithValue("@mablag_bas", Val(Replace(TextBox4.Text, ",", "")))
                        dtabs4.Parameters.AddWithValue("@sh_atf", 0)
                        dtabs4.Parameters.AddWithValue("@noe_atf", "")
                        dtabs4.Parameters.AddWithValue("@code", 503)
                        dtabs4.Parameters.AddWithValue("@code2", 1)
                        dtabs4.ExecuteNonQuery()

                    End If

                    ' TextBox5 and TextBox6 also post to account 5031 with the same code and
                    ' code2, as a separate article.
                    If Val(Replace(TextBox5.Text, ",", "")) > 0 Or Val(Replace(TextBox6.Text, ",", "")) > 0 Then
                        Dim dtabs5 As New SqlClient.SqlCommand
                        dtabs5.Connection = Form_voroda.con
                        dtabs5.Transaction = tr
                        dtabs5.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code,code2)values(@salmali,@code_s,@r,@code_hasab,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code,@code2)"
                        dtabs5.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        dtabs5.Parameters.AddWithValue("@code_s", code_s)
                        dtabs5.Parameters.AddWithValue("@r", r + 3)
                        dtabs5.Parameters.AddWithValue("@code_hasab", 5031)
                        dtabs5.Parameters.AddWithValue("@sharh_artical", "بابت بستن حسابهای موقت")
                        dtabs5.Parameters.AddWithValue("@mablag_bad", Val(Replace(TextBox5.Text, ",", "")))
                        dtabs5.Parameters.AddWithValue("@mablag_bas", Val(Replace(TextBox6.Text, ",", "")))
                        dtabs5.Parameters.AddWithValue("@sh_atf", 0)
                        dtabs5.Parameters.AddWithValue("@noe_atf", "")
                        dtabs5.Parameters.AddWithValue("@code", 503)
                        dtabs5.Parameters.AddWithValue("@code2", 1)
                        dtabs5.ExecuteNonQuery()

                    End If
                        ' Commit makes the header and all articles visible together; before it,
                        ' none of them is.
                        tr.Commit()
                    Catch ex As Exception
                        ' Throw passes the original exception on to the caller with its stack
                        ' trace, so the sabt_gati update after End Try does not run.
                        tr.Rollback()
                        TextBox10.Text = ""
                        Throw
                    End Try
                    ' This runs only after a commit and outside the transaction. It sets sabt_gati
                    ' on every sanad1 row of the year, including the voucher just inserted with
                    ' false.
                    FunQrySalmali("update     sanad1 set sabt_gati='true'  where  salmali=@salmali ")

                End If
            End If
        Else
            ' Reached when TextBox10 already holds a non-zero number.
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub


#End Region

    Private Function FunQrySalmali(ByVal sql As String) As DataTable
        Dim cmd As New SqlClient.SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", codesalmali)
        Dim result As New DataTable()
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(result)
        End Using
        Return result
    End Function

#Region "Shamsi to Miladi"
    ''' <summary>
    ''' Converts a Persian date written as yyyy/MM/dd into a Gregorian date string in the current
    ''' culture's short date format. Any rejected input returns 0, which the String return type
    ''' turns into "0".
    ''' </summary>
    Function ShamsiToMiladi(ByVal ShamsiDate As String) As String

        ' Once the slashes are removed, the rest must be numeric.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            Return 0

        Else

            Try
                ' A length of 10 fixes the positions: year in characters 0 to 3, month in 5 and 6,
                ' day in 8 and 9. An unpadded date such as yyyy/M/d has 8 characters and returns
                ' "0".
                If (ShamsiDate.Length <> 10) Then Return 0

                Dim shamsi As New System.Globalization.PersianCalendar
                Dim strmiladi As Date

                ' The substrings convert implicitly to Integer. A month or day out of range makes
                ' ToDateTime throw, and the Catch turns that into "0".
                strmiladi = shamsi.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
                Return strmiladi.ToShortDateString()

            Catch ex As Exception
                Return (0)
            End Try
        End If
    End Function

#End Region



    ''' <summary>
    ''' Removes commas, reads the number with Val and regroups it, so typing "1234567" shows
    ''' "1,234,567". Zero or non-numeric text shows as empty, because # placeholders print nothing
    ''' for 0. Setting Text moves the caret to the start, so it is put back at the end for the next
    ''' keystroke.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = Format(Val(Replace(TextBox1.Text, ",", "")), "###,###,###,###,###,###")
        TextBox1.SelectionStart = Len(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Same formatting for the first debit box of account 5031.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox3.Text = Format(Val(Replace(TextBox3.Text, ",", "")), "###,###,###,###,###,###")
        TextBox3.SelectionStart = Len(TextBox3.Text)
    End Sub

    ''' <summary>
    ''' Same formatting for the second debit box of account 5031.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,###")
        TextBox5.SelectionStart = Len(TextBox5.Text)
    End Sub



    ''' <summary>
    ''' Same formatting for the credit box of account 5021; sabt2 reads it back after removing the
    ''' commas.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, ",", "")), "###,###,###,###,###,###")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    ''' <summary>
    ''' Same formatting for the first credit box of account 5031.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    ''' <summary>
    ''' Same formatting for the second credit box of account 5031.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        TextBox6.Text = Format(Val(Replace(TextBox6.Text, ",", "")), "###,###,###,###,###,###")
        TextBox6.SelectionStart = Len(TextBox6.Text)
    End Sub

    ''' <summary>
    ''' Sorts by DataGridViewTextBoxColumn1 whichever divider is double-clicked.
    ''' </summary>
    Private Sub DataGridView2_ColumnDividerDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnDividerDoubleClickEventArgs) Handles DataGridView2.ColumnDividerDoubleClick
        Me.DataGridView2.Sort(Me.DataGridViewTextBoxColumn1, System.ComponentModel.ListSortDirection.Ascending)
    End Sub
#Region " بستن حسابهای دائمی "
    ''' <summary>
    ''' Writes the noe 2 closing voucher from DataGridView2, with TextBox11 as its posted flag.
    ''' Unlike sabt2, it checks only sanad1 for unposted vouchers and adds no fixed lines.
    ''' </summary>
    Private Sub sabt3()
        If Val(TextBox11.Text) = 0 Then


            If DataGridView2.Rows.Count > 0 Then

                ' sabt='False' matches the same false bit value as sabt=0 in sabt2; null also
                ' counts as unposted.
                dtab2 = FunQrySalmali("select  code_s from  sanad1 where  (sabt='False' or sabt is null) AND salmali=@salmali")
                dtab4 = FunQrySalmali("select  max(date) from  sanad1 where    salmali=@salmali")
                If dtab2.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "اسناد ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                ElseIf (Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes) Then
                    Dim table As New DataTable()
                    ' A noe 2 voucher may exist only once per year.
                    table = FunQrySalmali(" select code_s from sanad1 where salmali=@salmali and noe =2 ")

                    If table.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "سند اختتامیه زده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Sub
                    End If

                    Dim code_s As Integer
                    ' Numbering works as in sabt2: an empty year yields 1, otherwise MAX plus 1.
                    dtab = FunQrySalmali("select  max(code_s) from  sanad1 where salmali=@salmali")
                    If dtab.Rows.Count > 0 Then
                        code_s = Val(dtab.Rows(0).Item(0).ToString) + 1
                    Else
                        code_s = 1
                    End If

                    Dim dtabs2 As New SqlClient.SqlCommand
                    dtabs2.Connection = Form_voroda.con
                    dtabs2.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati,noe)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati,@noe)"
                    dtabs2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    dtabs2.Parameters.AddWithValue("@code_s", code_s)
                    ' As in sabt2, the box shows the number before the insert and is cleared again
                    ' if the transaction rolls back.
                    TextBox11.Text = code_s
                    If code_s = 1 Then
                        dtabs2.Parameters.AddWithValue("@date", Trim(TextBox13.Text))
                    Else
                        dtabs2.Parameters.AddWithValue("@date", Trim(TextBox13.Text))
                    End If

                    dtabs2.Parameters.AddWithValue("@sharh", "بابت بستن حسابهای دائمی")
                    dtabs2.Parameters.AddWithValue("@taraz", True)
                    dtabs2.Parameters.AddWithValue("@sabt", True)
                    ' This header is stored with sabt_gati already true.
                    dtabs2.Parameters.AddWithValue("@sabt_gati", True)
                    dtabs2.Parameters.AddWithValue("@noe", 2)
                    Dim tr As SqlClient.SqlTransaction = Form_voroda.con.BeginTransaction()
                    dtabs2.Transaction = tr
                    Try
                    dtabs2.ExecuteNonQuery()

                    Dim r As Integer

                    ' Same column layout, numbering from 1 and three-character code split as in
                    ' sabt2.
                    For r = 0 To DataGridView2.Rows.Count - 1
                        Dim dtabs3 As New SqlClient.SqlCommand
                        dtabs3.Connection = Form_voroda.con
                        dtabs3.Transaction = tr
                        dtabs3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code,code2)values(@salmali,@code_s,@r,@code_hasab,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code,@code2)"
                        dtabs3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        dtabs3.Parameters.AddWithValue("@code_s", code_s)
                        dtabs3.Parameters.AddWithValue("@r", r + 1)
                        dtabs3.Parameters.AddWithValue("@code_hasab", Trim(DataGridView2.Rows(r).Cells(0).Value.ToString))
                        dtabs3.Parameters.AddWithValue("@sharh_artical", "بابت بستن حسابهای دائمی")
                        dtabs3.Parameters.AddWithValue("@mablag_bad", Val(DataGridView2.Rows(r).Cells(2).Value.ToString))
                        dtabs3.Parameters.AddWithValue("@mablag_bas", Val(DataGridView2.Rows(r).Cells(3).Value.ToString))
                        dtabs3.Parameters.AddWithValue("@sh_atf", 0)
                        dtabs3.Parameters.AddWithValue("@noe_atf", "")
                        dtabs3.Parameters.AddWithValue("@code", Val(Trim(Mid(DataGridView2.Rows(r).Cells(0).Value.ToString, 1, 3))))
                        dtabs3.Parameters.AddWithValue("@code2", Val(Trim(Mid(DataGridView2.Rows(r).Cells(0).Value.ToString, 4))))
                        dtabs3.ExecuteNonQuery()
                    Next

                    TextBox11.Text = code_s
                        tr.Commit()
                    Catch ex As Exception
                        ' Undoes every insert, clears the posted flag so the closing can be tried
                        ' again, and rethrows, which skips the steps below.
                        tr.Rollback()
                        TextBox11.Text = ""
                        Throw
                    End Try


                    ' The year-wide sabt_gati update runs here only when no noe 1 voucher exists;
                    ' otherwise sabt2 has already run the same update after its own commit.
                    table = FunQrySalmali(" select code_s from sanad1 where salmali=@salmali and noe =1 ")

                    If table.Rows.Count < 1 Then
                        FunQrySalmali("update     sanad1 set sabt_gati='true'  where  salmali=@salmali ")
                    End If
                End If
            End If
        Else
            ' Reached when TextBox11 already holds a non-zero number.
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Handles both single and double clicks on any column header and always sorts by
    ''' DataGridViewTextBoxColumn1 ascending, so clicking a header never sorts by that header's own
    ''' column.
    ''' </summary>
    Private Sub DataGridView2_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView2.ColumnHeaderMouseClick, DataGridView2.ColumnHeaderMouseDoubleClick
        Me.DataGridView2.Sort(Me.DataGridViewTextBoxColumn1, System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Same thousands-separator formatting and caret placement as the amount boxes.
    ''' </summary>
    Private Sub sum_bad1_TextChanged(sender As System.Object, e As System.EventArgs) Handles sum_bad1.TextChanged
        sum_bad1.Text = Format(Val(Replace(sum_bad1.Text, ",", "")), "###,###,###,###,###,###")
        sum_bad1.SelectionStart = Len(sum_bad1.Text)
    End Sub


End Class
