' Posts the record shown on Form_factor_kharid_a as a new numbered document in the database. ne1
' first reads the latest sanad1 date, the default account parts stored in pish_farz and the layout
' flag in sabt_asnad. It then refuses a date earlier than that latest date and numbers the new
' document one past the current maximum code_s. Inside a single transaction on the shared
' Form_voroda.con it inserts the header into sanad1 and the article rows into sanad2, then writes
' the number into factor_kharid1. CheckBox1 and the sabt_asnad flag choose which rows are written,
' and every amount and account part is read from that form's text boxes.
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form_voroda.con must already be open, because BeginTransaction needs an open connection.
    ''' pish_farz must hold a code1 701 row for every path. A 702 row is needed whenever TextBox10
    ''' is filled, and a 101 row on the CheckBox1 path when TextBox11 is nonzero. Otherwise Rows(0)
    ''' throws, and the whole transaction is dropped.
    ''' </summary>
    Private Sub ne1()
        Dim da4 As New SqlClient.SqlDataAdapter
        Dim ds4 As New DataSet
        da4.SelectCommand = New SqlClient.SqlCommand
        da4.SelectCommand.Connection = Form_voroda.con
        da4.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where  salmali=@salmali"
        ' The @salmali parameter stays attached to this one SelectCommand, so every later query
        ' that changes only CommandText reuses it, and the sabt_asnad query simply ignores it.
        da4.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da4.SelectCommand.CommandType = CommandType.Text
        ' Each Fill with a new table name adds a separate table to ds4. The later steps find their
        ' results by these names: "sanad", "pish_farz1" to "pish_farz3", "sabt_asnad" and
        ' "sanad11".
        da4.Fill(ds4, "sanad")
        '-------------------------------------------------------حساب پیشخوان فروش در حال سیر
        da4.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 701 & "  and   salmali=@salmali"
        da4.SelectCommand.CommandType = CommandType.Text
        da4.Fill(ds4, "pish_farz1")
        da4.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 702 & "  and   salmali=@salmali"
        da4.SelectCommand.CommandType = CommandType.Text
        da4.Fill(ds4, "pish_farz2")
        '------------------------------------------------------- حساب پیشخوان خرید در حال سیر
        da4.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 101 & "  and   salmali=@salmali"
        da4.SelectCommand.CommandType = CommandType.Text
        da4.Fill(ds4, "pish_farz3")
        ' Only the first column of the first row is read later, as a Boolean that picks between
        ' the two layouts when CheckBox1 is unchecked.
        da4.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
        da4.SelectCommand.CommandType = CommandType.Text
        da4.Fill(ds4, "sabt_asnad")


        ' This is a text comparison of the two values, so the order follows the characters of both
        ' date strings. Exit Sub happens before any transaction starts, so nothing has been
        ' written when the date is rejected.
        If Form_factor_kharid_a.TextBox2.Text < ds4.Tables("sanad").Rows(0)(0).ToString Then
            Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Form_factor_kharid_a.ActiveControl = Form_factor_kharid_a.TextBox2
            Exit Sub
        End If

        '-------------------کد سند
        da4.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"
        da4.SelectCommand.CommandType = CommandType.Text
        da4.Fill(ds4, "sanad11")
        Dim h4 As Integer
        If ds4.Tables("sanad11").Rows.Count > 0 Then
            ' With no prior documents the value is DBNull, whose ToString is empty, so Val gives 0
            ' and h4 becomes 1. If the maximum is 57, h4 becomes 58.
            h4 = Val(ds4.Tables("sanad11").Rows(0)(0).ToString) + 1
        Else
            h4 = 1
        End If
        'ثبت اصل سند----------------------------------
        Using tr As SqlClient.SqlTransaction = Form_voroda.con.BeginTransaction()
        Dim modat As New SqlClient.SqlCommand
        modat.Connection = Form_voroda.con
        modat.Transaction = tr
        ' The header always starts with taraz, sabt and sabt_gati set to False and an empty sharh.
        ' Every sanad2 row below links to it through the same salmali and h4.
        modat.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)"
        ' This salmali comes from Form_main.TextBox5, while the reads above and the factor_kharid1
        ' update use codesalmali.
        modat.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        modat.Parameters.AddWithValue("@code_s", h4)
        modat.Parameters.AddWithValue("@date", Form_factor_kharid_a.TextBox2.Text)
        modat.Parameters.AddWithValue("@sharh", "")
        modat.Parameters.AddWithValue("@taraz", False)
        modat.Parameters.AddWithValue("@sabt", False)
        modat.Parameters.AddWithValue("@sabt_gati", False)
        modat.ExecuteNonQuery()
        'سند------------------------------------------------------------------
        If Form_factor_kharid_a.CheckBox1.Checked = False Then
            '----------------سند به صورت چهار ردیفه = اقساطی
            If ds4.Tables("sabt_asnad").Rows(0)(0) = True Then
                'سند به صورت حسابداری
                Dim modat1 As New SqlClient.SqlCommand
                modat1.Connection = Form_voroda.con
                modat1.Transaction = tr
                modat1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                modat1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                modat1.Parameters.AddWithValue("@code_s", h4)
                modat1.Parameters.AddWithValue("@r", 1)
                ' The account code is built by joining text before conversion. If pish_farz code2
                ' is "12", "701"+"12" gives "70112", and Val turns it into 70112, while code keeps
                ' 701 and code2 keeps 12 separately.
                modat1.Parameters.AddWithValue("@code_hasab", Val("701" + ds4.Tables("pish_farz1").Rows(0)(0).ToString))
                modat1.Parameters.AddWithValue("@code", 701)
                modat1.Parameters.AddWithValue("@code2", Val(ds4.Tables("pish_farz1").Rows(0)(0).ToString))
                modat1.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                ' Amounts may be typed with thousands separators, so commas are removed before
                ' Val. "1,250,000" becomes 1250000, and blank text becomes 0.
                modat1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_kharid_a.TextBox4.Text, ",", "")))
                modat1.Parameters.AddWithValue("@mablag_bas", 0)
                modat1.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                modat1.Parameters.AddWithValue("@noe_atf", "خرید")
                modat1.ExecuteNonQuery()
                ' This credit row is skipped when TextBox11 is blank or evaluates to zero. Row
                ' numbers are fixed, so a document can then have r 1 and 3 with no r 2.
                If Val(Replace(Form_factor_kharid_a.TextBox11.Text, ",", "")) <> 0 Then
                    Dim moda2 As New SqlClient.SqlCommand
                    moda2.Connection = Form_voroda.con
                    moda2.Transaction = tr
                    moda2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    moda2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    moda2.Parameters.AddWithValue("@code_s", h4)
                    moda2.Parameters.AddWithValue("@r", 2)
                    ' The account is TextBox6 and TextBox7 joined as text, for example "3" and
                    ' "45" give 345. This mirrors how the 701 and 702 codes are formed.
                    moda2.Parameters.AddWithValue("@code_hasab", Val(Form_factor_kharid_a.TextBox6.Text + Form_factor_kharid_a.TextBox7.Text))
                    moda2.Parameters.AddWithValue("@code", Val(Form_factor_kharid_a.TextBox6.Text))
                    moda2.Parameters.AddWithValue("@code2", Val(Form_factor_kharid_a.TextBox7.Text))


                    moda2.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                    moda2.Parameters.AddWithValue("@mablag_bad", 0)
                    moda2.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox11.Text, ",", "")))
                    moda2.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                    moda2.Parameters.AddWithValue("@noe_atf", "خرید")
                    moda2.ExecuteNonQuery()
                End If
                ' This row is tested on nonblank text, not on numeric value, so a typed 0 in
                ' TextBox10 still writes a zero-amount credit row.
                If Trim(Form_factor_kharid_a.TextBox10.Text) <> "" Then
                    Dim mod3 As New SqlClient.SqlCommand
                    mod3.Connection = Form_voroda.con
                    mod3.Transaction = tr
                    mod3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    mod3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    mod3.Parameters.AddWithValue("@code_s", h4)
                    mod3.Parameters.AddWithValue("@r", 3)
                    mod3.Parameters.AddWithValue("@code_hasab", Val("702" + ds4.Tables("pish_farz2").Rows(0)(0).ToString))
                    mod3.Parameters.AddWithValue("@code", 702)
                    mod3.Parameters.AddWithValue("@code2", Val(ds4.Tables("pish_farz2").Rows(0)(0).ToString))
                    mod3.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                    mod3.Parameters.AddWithValue("@mablag_bad", 0)
                    mod3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox10.Text, ",", "")))
                    mod3.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                    mod3.Parameters.AddWithValue("@noe_atf", "خرید")
                    mod3.ExecuteNonQuery()
                End If
            Else
                'سند به صورت غیر حسابداری
                Dim moda4 As New SqlClient.SqlCommand
                moda4.Connection = Form_voroda.con
                moda4.Transaction = tr
                moda4.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                moda4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                moda4.Parameters.AddWithValue("@code_s", h4)
                moda4.Parameters.AddWithValue("@r", 1)
                moda4.Parameters.AddWithValue("@code_hasab", Val("701" + ds4.Tables("pish_farz1").Rows(0)(0).ToString))
                moda4.Parameters.AddWithValue("@code", 701)
                moda4.Parameters.AddWithValue("@code2", Val(ds4.Tables("pish_farz1").Rows(0)(0).ToString))
                moda4.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                moda4.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_kharid_a.TextBox4.Text, ",", "")))
                moda4.Parameters.AddWithValue("@mablag_bas", 0)
                moda4.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                moda4.Parameters.AddWithValue("@noe_atf", "خرید")
                moda4.ExecuteNonQuery()
                ' The debit half of the TextBox10 pair, written under the same nonblank test as
                ' its credit row r 4 below, so both appear or neither does.
                If Trim(Form_factor_kharid_a.TextBox10.Text) <> "" Then
                    Dim moda5 As New SqlClient.SqlCommand
                    moda5.Connection = Form_voroda.con
                    moda5.Transaction = tr
                    moda5.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    moda5.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    moda5.Parameters.AddWithValue("@code_s", h4)
                    moda5.Parameters.AddWithValue("@r", 2)
                    moda5.Parameters.AddWithValue("@code_hasab", Val(Form_factor_kharid_a.TextBox6.Text + Form_factor_kharid_a.TextBox7.Text))
                    moda5.Parameters.AddWithValue("@code", Val(Form_factor_kharid_a.TextBox6.Text))
                    moda5.Parameters.AddWithValue("@code2", Val(Form_factor_kharid_a.TextBox7.Text))
                    moda5.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                    moda5.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_kharid_a.TextBox10.Text, ",", "")))
                    moda5.Parameters.AddWithValue("@mablag_bas", 0)
                    moda5.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                    moda5.Parameters.AddWithValue("@noe_atf", "خرید")
                    moda5.ExecuteNonQuery()
                End If
                ' The credit row r 3 is always written and carries the full TextBox4 amount back
                ' against the TextBox6/7 account, offsetting row 1.
                Dim moda6 As New SqlClient.SqlCommand
                moda6.Connection = Form_voroda.con
                moda6.Transaction = tr
                moda6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                moda6.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                moda6.Parameters.AddWithValue("@code_s", h4)
                moda6.Parameters.AddWithValue("@r", 3)
                moda6.Parameters.AddWithValue("@code_hasab", Val(Form_factor_kharid_a.TextBox6.Text + Form_factor_kharid_a.TextBox7.Text))
                moda6.Parameters.AddWithValue("@code", Val(Form_factor_kharid_a.TextBox6.Text))
                moda6.Parameters.AddWithValue("@code2", Val(Form_factor_kharid_a.TextBox7.Text))
                moda6.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                moda6.Parameters.AddWithValue("@mablag_bad", 0)
                moda6.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox4.Text, ",", "")))
                moda6.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                moda6.Parameters.AddWithValue("@noe_atf", "خرید")
                moda6.ExecuteNonQuery()
                ' Row 4 is the 702 credit that matches the TextBox10 debit of row 2.
                If Trim(Form_factor_kharid_a.TextBox10.Text) <> "" Then
                    Dim moda10 As New SqlClient.SqlCommand
                    moda10.Connection = Form_voroda.con
                    moda10.Transaction = tr
                    moda10.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    moda10.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    moda10.Parameters.AddWithValue("@code_s", h4)
                    moda10.Parameters.AddWithValue("@r", 4)
                    moda10.Parameters.AddWithValue("@code_hasab", Val("702" + ds4.Tables("pish_farz2").Rows(0)(0).ToString))
                    moda10.Parameters.AddWithValue("@code", 702)
                    moda10.Parameters.AddWithValue("@code2", Val(ds4.Tables("pish_farz2").Rows(0)(0).ToString))
                    moda10.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                    moda10.Parameters.AddWithValue("@mablag_bad", 0)
                    moda10.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox10.Text, ",", "")))
                    moda10.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                    moda10.Parameters.AddWithValue("@noe_atf", "خرید")
                    moda10.ExecuteNonQuery()
                End If
            End If
        Else
            'سند به صورت دو ردیفه = نقدی
            Dim moda7 As New SqlClient.SqlCommand
            moda7.Connection = Form_voroda.con
            moda7.Transaction = tr
            moda7.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
            moda7.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            moda7.Parameters.AddWithValue("@code_s", h4)
            moda7.Parameters.AddWithValue("@r", 1)
            moda7.Parameters.AddWithValue("@code_hasab", Val("701" + ds4.Tables("pish_farz1").Rows(0)(0).ToString))
            moda7.Parameters.AddWithValue("@code", 701)
            moda7.Parameters.AddWithValue("@code2", Val(ds4.Tables("pish_farz1").Rows(0)(0).ToString))
            moda7.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
            moda7.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_kharid_a.TextBox4.Text, ",", "")))
            moda7.Parameters.AddWithValue("@mablag_bas", 0)
            moda7.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
            moda7.Parameters.AddWithValue("@noe_atf", "خرید")
            moda7.ExecuteNonQuery()
            ' As in the other layout, a blank or zero TextBox11 skips r 2.
            If Val(Replace(Form_factor_kharid_a.TextBox11.Text, ",", "")) <> 0 Then
                Dim moda8 As New SqlClient.SqlCommand
                moda8.Connection = Form_voroda.con
                moda8.Transaction = tr
                moda8.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                moda8.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                moda8.Parameters.AddWithValue("@code_s", h4)
                moda8.Parameters.AddWithValue("@r", 2)
                moda8.Parameters.AddWithValue("@code_hasab", Val("101" + ds4.Tables("pish_farz3").Rows(0)(0).ToString))
                moda8.Parameters.AddWithValue("@code", 101)
                moda8.Parameters.AddWithValue("@code2", Val(ds4.Tables("pish_farz3").Rows(0)(0).ToString))
                moda8.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                moda8.Parameters.AddWithValue("@mablag_bad", 0)
                moda8.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox11.Text, ",", "")))
                moda8.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                moda8.Parameters.AddWithValue("@noe_atf", "خرید")
                moda8.ExecuteNonQuery()
            End If
            ' A nonblank TextBox10 adds the 702 credit as r 3, whether or not r 2 was written.
            If Trim(Form_factor_kharid_a.TextBox10.Text) <> "" Then
                Dim moda9 As New SqlClient.SqlCommand
                moda9.Connection = Form_voroda.con
                moda9.Transaction = tr
                moda9.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                moda9.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                moda9.Parameters.AddWithValue("@code_s", h4)
                moda9.Parameters.AddWithValue("@r", 3)
                moda9.Parameters.AddWithValue("@code_hasab", Val("702" + ds4.Tables("pish_farz2").Rows(0)(0).ToString))
                moda9.Parameters.AddWithValue("@code", 702)
                moda9.Parameters.AddWithValue("@code2", Val(ds4.Tables("pish_farz2").Rows(0)(0).ToString))
                moda9.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                moda9.Parameters.AddWithValue("@mablag_bad", 0)
                moda9.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox10.Text, ",", "")))
                moda9.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                moda9.Parameters.AddWithValue("@noe_atf", "خرید")
                moda9.ExecuteNonQuery()
            End If
        End If
        ' The new number h4 is stored on the factor_kharid1 row whose code_f matches TextBox1.
        ' Because this update runs in the same transaction, the link and the document rows are
        ' committed or discarded together.
        Dim dam6 As New SqlClient.SqlCommand
        dam6.Connection = Form_voroda.con
        dam6.Transaction = tr
        dam6.CommandText = " update factor_kharid1 set sh_sanad=@sh_sanad where code_f=@code_f and salmali=@salmali"
        dam6.CommandType = CommandType.Text
        dam6.Parameters.AddWithValue("@sh_sanad", h4)
        dam6.Parameters.AddWithValue("@code_f", Form_factor_kharid_a.TextBox1.Text)
        dam6.Parameters.AddWithValue("@salmali", codesalmali)
        dam6.ExecuteNonQuery()
        ' Commit is the only path that keeps the writes; any exception before it leaves tr
        ' uncommitted for End Using to roll back.
        tr.Commit()
        End Using
        ' Clearing TextBox1 and putting the same text back makes the value change twice, so its
        ' TextChanged event fires even though the final text is unchanged. Assigning the same text
        ' alone would not raise the event.
        Dim noecode1 As String = ""
        noecode1 = Form_factor_kharid_a.TextBox1.Text
        Form_factor_kharid_a.TextBox1.Clear()
        Form_factor_kharid_a.TextBox1.Text = noecode1

        ' This only drops the local reference; the DataSet is not disposed here.
        ds4 = Nothing
    End Sub
End Class
