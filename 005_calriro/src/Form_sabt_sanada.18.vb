' Posts accounting document articles for the cheque operations selected on
' Form_Kh_PardakhtAmaliyat, as part of Form_sabt_sanada. sabt_Form_Kh_PardakhtAmaliyat either
' opens a new sanad1 header or appends to the document selected in DataGridView2. It then walks
' the checked rows of the other form's DataGridView1 and inserts sanad2 articles whose accounts
' and amounts depend on whether r1, r2 or r3 is checked, updating moror_dasta_chek to match. Two
' local counters carry the state through every insert: code_sanad, the document number shared by
' all articles, and radif, the next article number. Every query is scoped by set_data.id_salmali
' and the five set_data codes code_a, code_sh, code_b, code_da and code_dy. Option Compare Text
' makes the string comparisons on the dates below textual, so casing is ignored and ordering
' follows the text sort.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when control reaches the end. Each Exit Function returns the Boolean
    ''' default, False, so the caller sees False for any of these cases: a rejected bank account, an
    ''' empty DataGridView2 in edit mode, a date mismatch, a date earlier than the latest document,
    ''' or a failing test_sand. Database errors propagate as exceptions. No transaction is opened
    ''' here, so every ExecuteNonQuery stands on its own, and a failure midway leaves the header and
    ''' the articles already written in place.
    ''' </summary>
    Private Function sabt_Form_Kh_PardakhtAmaliyat() As Boolean
        ' Form_Kh_PardakhtAmaliyat.db_show is called before any of that form's controls or grid
        ' cells are read, and it is called again after all writes at the end, so the other form is
        ' refreshed on both sides of the posting.
        Form_Kh_PardakhtAmaliyat.db_show()
        Dim code_s As Integer
        ' radif is the value written to sanad2.r. Every article insert uses the current value and
        ' then adds one, so the articles of one run get consecutive numbers that continue after
        ' any existing ones.
        Dim radif As Integer
        ' code_sanad becomes sanad2.code_s for every article inserted in this run. It is also the
        ' value written back to PardakhtAmaliyat1.code_s and shown in t3 at the end.
        Dim code_sanad As Integer
        Dim cmd As SqlCommand
        Dim rdb7 As SqlDataAdapter
        Dim ds7 As DataSet
        Dim sharh_articl As String
        Dim i As Integer
        Dim dt As DataTable
        Dim da As DataTable
        Dim cmd2 As SqlCommand
        Dim cmd3 As SqlCommand
        Dim da2 As DataTable
        Dim da5 As DataTable
        Dim da4 As DataTable
        Dim dat As DataTable
        Dim dat2 As DataTable
        Dim dat3 As DataTable
        Dim da7 As DataTable
        Dim cmd6 As SqlCommand
        Dim j As Integer
        Dim cmd7 As SqlCommand
        Dim cmd8 As SqlCommand
        Dim da8 As DataTable
        Dim cmd11 As SqlCommand
        Dim da11 As DataTable
        Dim cmd12 As SqlCommand
        Dim cmd13 As SqlCommand
        Dim cmd14 As SqlCommand
        Dim cmd15 As SqlCommand
        Dim cmd16 As SqlCommand
        Dim da12 As DataTable
        Dim da13 As DataTable
        Dim da14 As DataTable
        Dim cmd17 As SqlCommand
        Dim cmd18 As SqlCommand
        Dim da15 As DataTable
        Dim da16 As DataTable
        Dim cmd4 As SqlCommand
        Dim cmd5 As SqlCommand
        Dim k As Integer
        ' The five bank account parts come from fields on Form_Kh_PardakhtAmaliyat. When
        ' test_hasab returns False, nothing has been read or written yet, and the function returns
        ' False.
        If test_hasab(Form_Kh_PardakhtAmaliyat.code_gb, Form_Kh_PardakhtAmaliyat.code_kb, Form_Kh_PardakhtAmaliyat.code_mb, Form_Kh_PardakhtAmaliyat.code_tb, Form_Kh_PardakhtAmaliyat.code_t2b, "حساب بانک") = False Then
            Exit Function
        End If
        ' One adapter and one DataSet serve all header lookups. Each Fill names its own table
        ' (sanad2, sanad1, sanad, sanad11), so earlier results are never overwritten, and each
        ' result is read back by that name. Fill opens and closes Fensaro.set_data.con by itself
        ' if the connection is closed.
        rdb7 = New SqlDataAdapter
        ds7 = New DataSet
        rdb7.SelectCommand = New SqlCommand
        rdb7.SelectCommand.Connection = Fensaro.set_data.con
        ' Both counters start at zero. The edit branch or the new branch below must set them
        ' before any article is inserted.
        code_sanad = 0
        radif = 0
        ' Edit path: when sabt_new is False, the articles are appended to the existing document
        ' whose code_s is in cell 0 of DataGridView2's current row.
        If sabt_new = False Then
            ' An empty DataGridView2 leaves no current row to take the document number from, so
            ' the function returns False before any query runs.
            If Me.DataGridView2.Rows.Count < 1 Then
                Exit Function
            End If
            '..........................................از کجا باید ویرایش شود تنها مربوط به زمانی است که در همان روز اسناد مجدد ثبت شود..............................
            rdb7.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            rdb7.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            rdb7.SelectCommand.CommandType = CommandType.Text
            rdb7.Fill(ds7, "sanad2")
            rdb7.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            rdb7.SelectCommand.CommandType = CommandType.Text
            rdb7.Fill(ds7, "sanad1")
            ' The form date in t2 must equal the header's date_s after trimming, using text
            ' comparison. Indexing Rows(0) assumes that sanad1 holds the selected header; with no
            ' such row, an exception is raised here. On a mismatch, the error box is shown,
            ' dg_show runs and the function returns False.
            If Trim(ds7.Tables("sanad1").Rows(0)(0)) <> Trim(Form_Kh_PardakhtAmaliyat.t2.Text) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            ' Worked case: the current row holds 42 and max(r) is 7, so code_sanad is 42 and radif
            ' is 8. The new articles then follow the existing seven. For a header without
            ' articles, Val of the empty NULL text gives 0, so radif starts at 1.
            code_sanad = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            radif = Val(ds7.Tables("sanad2").Rows(0)(0).ToString) + 1
        End If
        ' New path: this branch checks the date against the latest document, allocates the next
        ' code_s, inserts the sanad1 header and starts numbering articles at 1.
        If sabt_new = True Then

            ' The latest date_s in the current scope is read so that a new document cannot be
            ' dated before it.
            rdb7.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            rdb7.SelectCommand.CommandType = CommandType.Text
            rdb7.Fill(ds7, "sanad")

            ' The dates are compared as strings, so the check orders them correctly only when the
            ' text sorts chronologically, as fixed-width dates with the year first do, e.g.
            ' "1402/05/30" < "1402/06/01". VB's And is not short-circuit, so TestControlDate runs
            ' even when the date is not earlier. The document is rejected only when both
            ' conditions are true. With no headers at all, max returns NULL, which reads as an
            ' empty string, and a non-empty t2 is never less than that.
            If Form_Kh_PardakhtAmaliyat.t2.Text < ds7.Tables("sanad").Rows(0)(0).ToString And Form_sanad_ha1a.TestControlDate() = True Then
                Call Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            ' max(code_s) is taken over the same scope so that the new header gets the next
            ' number. Worked case: a maximum of 17 gives code_s 18. An aggregate without GROUP BY
            ' always returns one row, and on an empty table its NULL becomes an empty string,
            ' which Val turns into 0, so the first document gets 1.
            rdb7.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            rdb7.SelectCommand.CommandType = CommandType.Text
            rdb7.Fill(ds7, "sanad11")
            If ds7.Tables("sanad11").Rows.Count > 0 Then
                code_s = Val(ds7.Tables("sanad11").Rows(0)(0).ToString) + 1
            Else
                code_s = 1
            End If
            ' The header insert runs on Fensaro.set_data.con through ExecuteNonQuery, which needs
            ' the connection to be open at this point.
            cmd = New SqlCommand
            cmd.Connection = Fensaro.set_data.con
            ' The new header gets an empty sharh, taraz True, sabt_g False, sabt_m from SabtSanadN
            ' and date_s from the form's t2 text. The set_data scope codes are stored so that the
            ' later lookups and updates find this header.
            cmd.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            cmd.Parameters.AddWithValue("@code_s", code_s)
            cmd.Parameters.AddWithValue("@date_s", Form_Kh_PardakhtAmaliyat.t2.Text)
            cmd.Parameters.AddWithValue("@sharh", "")
            cmd.Parameters.AddWithValue("@taraz", True)
            cmd.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            cmd.Parameters.AddWithValue("@sabt_g", False)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd.ExecuteNonQuery()
            ' Once the header exists, its Atf is set equal to its own code_s. The row is matched
            ' by code_s plus the scope codes, so the update reaches only the header just inserted.
            Call objDbfunctions.FunQry("update sanad1 set Atf='" & code_s & "'  where code_s='" & code_s & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' A fresh document numbers its articles from 1. Every later insert reads radif and
            ' then advances it.
            code_sanad = code_s
            radif = 1
        Else
            ' In edit mode, test_sand is consulted on the selected document number, after the date
            ' check and before any article is written. A False result ends the function with
            ' False.
            If test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "") = False Then Exit Function
        End If
        ' Every grid row is visited, but only rows whose cell 6 is non-null and True post
        ' articles. Across all branches, cell 1 supplies the amount, cell 2 the value matched
        ' against sh_chek and written to sh_fish or shomare, and cell 10 the id used in pardakht2,
        ' pardakht_daramad and pardakht_show. Cells 3, 4, 8, 16 and 18 to 27 fill counterparty
        ' fields.
        For i = 0 To Form_Kh_PardakhtAmaliyat.DataGridView1.Rows.Count - 1
            If Not IsDBNull(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(6).Value) Then
                If Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(6).Value = True Then

                    ' sharh_articl is reset for each row. Each of r1, r2 and r3 builds it as a
                    ' fixed Persian label followed by t1's text, " - " and cell 2. For example, t1
                    ' "15" and cell 2 "123456" give the label, then "15 - 123456". The three tests
                    ' are independent, so if more than one were checked, the last label would win
                    ' and each checked branch would post its own articles.
                    sharh_articl = ""
                    If Form_Kh_PardakhtAmaliyat.r1.Checked = True Then
                        sharh_articl = "وصول کردن چک" & Trim(Form_Kh_PardakhtAmaliyat.t1.Text) & " - " & Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString)

                    End If
                    If Form_Kh_PardakhtAmaliyat.r2.Checked = True Then
                        sharh_articl = "برگشت چک" & Trim(Form_Kh_PardakhtAmaliyat.t1.Text) & " - " & Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString)

                    End If
                    If Form_Kh_PardakhtAmaliyat.r3.Checked = True Then
                        sharh_articl = "عودت چک" & Trim(Form_Kh_PardakhtAmaliyat.t1.Text) & " - " & Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString)

                    End If

                    ' A non-blank t6 is appended after another " - ", so the same remark ends
                    ' every article description in this run.
                    If Trim(Form_Kh_PardakhtAmaliyat.t6.Text) <> "" Then
                        sharh_articl = sharh_articl & " - " & Trim(Form_Kh_PardakhtAmaliyat.t6.Text)
                    End If

                    ' r1 branch: posts two articles of the same amount. The debit goes to the
                    ' pish_farz account selected by name_h, and the credit goes to the account
                    ' stored on the row's pardakht2 record. The branch then links the cheque to
                    ' moror_dasta_chek when a matching record exists.
                    If Form_Kh_PardakhtAmaliyat.r1.Checked = True Then
                        dt = New DataTable
                        ' The account parts come back in the order code_g, code_k, code_m, code_t,
                        ' code_t2. Rows(0) is read below without a count check, so pish_farz must
                        ' contain the named row for the current scope.
                        dt = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali='" & set_data.id_salmali & "'  and " & ClsFunction.toPersianSQL("name_h=N'اسناد پرداختنی' ") & "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        '.....................moror sanad payable 
                        cmd2 = New SqlCommand
                        cmd2.Connection = Fensaro.set_data.con
                        cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                        cmd2.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        cmd2.Parameters.AddWithValue("@code_s", code_sanad)
                        cmd2.Parameters.AddWithValue("@r", radif)
                        ' code_h and code_h_m both receive the trimmed result of
                        ' Form_tarif_hasab.code_hasab for the five parts. code_mh, code_goroh and
                        ' code_zirgoroh are fixed at 0 for this debit article.
                        cmd2.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(dt.Rows(0)(0).ToString), Val(dt.Rows(0)(1).ToString), Val(dt.Rows(0)(2).ToString), Val(dt.Rows(0)(3).ToString), Val(dt.Rows(0)(4).ToString))))
                        cmd2.Parameters.AddWithValue("@code_g", Val(dt.Rows(0)(0).ToString))
                        cmd2.Parameters.AddWithValue("@code_k", Val(dt.Rows(0)(1).ToString))
                        cmd2.Parameters.AddWithValue("@code_m", Val(dt.Rows(0)(2).ToString))
                        cmd2.Parameters.AddWithValue("@code_t", Val(dt.Rows(0)(3).ToString))
                        cmd2.Parameters.AddWithValue("@code_mh", 0)
                        cmd2.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                        ' The amount is Val of the cell text. Val stops at the first character
                        ' that is not part of a number, so "1,500" yields 1 and "2500000" yields
                        ' 2500000.
                        cmd2.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(1).Value.ToString))
                        cmd2.Parameters.AddWithValue("@mab_bas", 0)
                        cmd2.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(dt.Rows(0)(0).ToString), Val(dt.Rows(0)(1).ToString), Val(dt.Rows(0)(2).ToString), Val(dt.Rows(0)(3).ToString), Val(dt.Rows(0)(4).ToString))))
                        cmd2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd2.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd2.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd2.Parameters.AddWithValue("@code_t2", Val(dt.Rows(0)(4).ToString))
                        cmd2.Parameters.AddWithValue("@code_goroh", 0)
                        cmd2.Parameters.AddWithValue("@code_zirgoroh", 0)
                        cmd2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_PardakhtAmaliyat.t1.Text))
                        cmd2.Parameters.AddWithValue("@noe_atf", "وصول چک پرداختی")
                        cmd2.ExecuteNonQuery()
                        '...............moror bedehi chek
                        radif = radif + 1
                        ' dt is reused because cmd2 has already run with the pish_farz values. It
                        ' now holds the five account parts, code_g_h_a to code_t2_h_a, of the
                        ' pardakht2 record whose id is Val of cell 10.
                        dt = objDbfunctions.FunQry("SELECT code_g_h_a,code_k_h_a,code_m_h_a,code_t_h_a,code_t2_h_a  from pardakht2 where  id = '" & Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                        da = New DataTable
                        ' da tells whether this cheque is registered in moror_dasta_chek for that
                        ' bank account. sh_chek is compared with Val of the trimmed cell 2, so
                        ' leading zeros drop out: "00123" is matched as '123'.
                        da = objDbfunctions.FunQry("  select  mablag  from   moror_dasta_chek     where code_gb ='" & Val(dt.Rows(0)(0).ToString) & "'  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_kb ='" & Val(dt.Rows(0)(1).ToString) & "'and code_mb ='" & Val(dt.Rows(0)(2).ToString) & "' and  code_tb ='" & Val(dt.Rows(0)(3).ToString) & "'  and  code_t2b ='" & Val(dt.Rows(0)(4).ToString) & "' and sh_chek='" & Val(Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString)) & "'  ", ClsFunction.DataType.DataTable)
                        cmd3 = New SqlCommand
                        cmd3.Connection = Fensaro.set_data.con
                        ' Credit article: mab_bas takes the same cell 1 amount that the debit took
                        ' in mab_bad, so the two r1 articles balance.
                        cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,sharh_articl,mab_bad,mab_bas,shomare,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@sharh_articl,@mab_bad,@mab_bas,@shomare,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@sh_atf,@noe_atf)"
                        cmd3.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        cmd3.Parameters.AddWithValue("@code_s", code_sanad)
                        cmd3.Parameters.AddWithValue("@r", radif)
                        cmd3.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(dt.Rows(0)(0).ToString), Val(dt.Rows(0)(1).ToString), Val(dt.Rows(0)(2).ToString), Val(dt.Rows(0)(3).ToString), Val(dt.Rows(0)(4).ToString))))
                        cmd3.Parameters.AddWithValue("@code_g", Val(dt.Rows(0)(0).ToString))
                        cmd3.Parameters.AddWithValue("@code_k", Val(dt.Rows(0)(1).ToString))
                        cmd3.Parameters.AddWithValue("@code_m", Val(dt.Rows(0)(2).ToString))
                        cmd3.Parameters.AddWithValue("@code_t", Val(dt.Rows(0)(3).ToString))
                        cmd3.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                        cmd3.Parameters.AddWithValue("@mab_bad", 0)
                        cmd3.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(1).Value.ToString))
                        ' For a registered cheque, the cell 2 text goes to shomare and sh_fish is
                        ' left blank. Otherwise shomare is 0 and the same text goes to sh_fish, as
                        ' it did on the debit article.
                        If da.Rows.Count > 0 Then
                            cmd3.Parameters.AddWithValue("@shomare", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                            cmd3.Parameters.AddWithValue("@sh_fish", "")
                        Else
                            cmd3.Parameters.AddWithValue("@shomare", 0)
                            cmd3.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                        End If
                        cmd3.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd3.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd3.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd3.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd3.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd3.Parameters.AddWithValue("@code_t2", Val(dt.Rows(0)(4).ToString))
                        cmd3.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_PardakhtAmaliyat.t1.Text))
                        cmd3.Parameters.AddWithValue("@noe_atf", "وصول چک پرداختی")
                        ' Any failure of the credit insert is rethrown unchanged, so the debit
                        ' article inserted above remains in the table.
                        Try
                            cmd3.ExecuteNonQuery()
                        Catch ex As Exception
                            Throw
                        End Try

                        ' Both updates below run only for cheques found in moror_dasta_chek, so
                        ' that unregistered cheques keep their credit article unannotated.
                        If da.Rows.Count > 0 Then
                            cmd11 = New SqlCommand
                            cmd11.Connection = ClsFunction.setcon()
                            cmd11.CommandText = " update sanad2 set dae_ch=@dae_ch,code_hd=@code_hd,code_gd=@code_gd,code_kd=@code_kd,code_md=@code_md,code_td=@code_td,vagh=@vagh,chek=@chek,code_t2d=@code_t2d,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d, Telephone = @tel, Adres = @adres,ShomareSheba=@ShomareSheba,Nazadebank=@Nazadebank, code_m1d=@code_m1d, code_m2d=@code_m2d,code_m3d=@code_m3d  where code_s=" & code_sanad & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali='" & set_data.id_salmali & "' and r=" & radif
                            cmd11.CommandType = Data.CommandType.Text
                            cmd11.Parameters.AddWithValue("@dae_ch", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(3).Value.ToString))
                            cmd11.Parameters.AddWithValue("@code_hd", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(8).Value.ToString))
                            cmd11.Parameters.AddWithValue("@code_gd", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(18).Value.ToString))
                            cmd11.Parameters.AddWithValue("@code_kd", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(19).Value.ToString))
                            cmd11.Parameters.AddWithValue("@code_md", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(20).Value.ToString))
                            cmd11.Parameters.AddWithValue("@code_td", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(21).Value.ToString))
                            cmd11.Parameters.AddWithValue("@vagh", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(4).Value.ToString))
                            ' chek is set to 1 and the counterparty code parts come from cells 18
                            ' to 27. Telephone, Adres, ShomareSheba and Nazadebank are written as
                            ' empty strings.
                            cmd11.Parameters.AddWithValue("@chek", 1)
                            cmd11.Parameters.AddWithValue("@code_t2d", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(22).Value.ToString))
                            cmd11.Parameters.AddWithValue("@code_goroh_d", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(23).Value.ToString))
                            cmd11.Parameters.AddWithValue("@code_zirgoroh_d", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(24).Value.ToString))
                            cmd11.Parameters.AddWithValue("@tel", "")
                            cmd11.Parameters.AddWithValue("@adres", "")
                            cmd11.Parameters.AddWithValue("@ShomareSheba", "")
                            cmd11.Parameters.AddWithValue("@Nazadebank", "")
                            cmd11.Parameters.AddWithValue("@code_m1d", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(25).Value.ToString))
                            cmd11.Parameters.AddWithValue("@code_m2d", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(26).Value.ToString))
                            cmd11.Parameters.AddWithValue("@code_m3d", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(27).Value.ToString))

                            cmd11.ExecuteNonQuery()
                            cmd12 = New SqlCommand
                            cmd12.Connection = ClsFunction.setcon()
                            cmd12.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d   where code_gb ='" & Val(dt.Rows(0)(0).ToString) & "'  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_kb ='" & Val(dt.Rows(0)(1).ToString) & "'and code_mb ='" & Val(dt.Rows(0)(2).ToString) & "' and  code_tb ='" & Val(dt.Rows(0)(3).ToString) & "'  and  code_t2b ='" & Val(dt.Rows(0)(4).ToString) & "' and sh_chek='" & Val(Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString)) & "' "
                            cmd12.CommandType = Data.CommandType.Text
                            cmd12.Parameters.AddWithValue("@mablag", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(1).Value.ToString))
                            cmd12.Parameters.AddWithValue("@date_ch", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(3).Value.ToString))
                            cmd12.Parameters.AddWithValue("@code_dar", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(8).Value.ToString))
                            cmd12.Parameters.AddWithValue("@name_dar", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(16).Value.ToString))
                            cmd12.Parameters.AddWithValue("@code_g_dar", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(18).Value.ToString))
                            cmd12.Parameters.AddWithValue("@code_k_dar", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(19).Value.ToString))
                            cmd12.Parameters.AddWithValue("@code_m_dar", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(20).Value.ToString))
                            cmd12.Parameters.AddWithValue("@code_t_dar", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(21).Value.ToString))
                            cmd12.Parameters.AddWithValue("@vazeat", "1")
                            cmd12.Parameters.AddWithValue("@code_t2_dar", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(22).Value.ToString))
                            cmd12.Parameters.AddWithValue("@code_goroh_d", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(23).Value.ToString))
                            cmd12.Parameters.AddWithValue("@code_zirgoroh_d", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(24).Value.ToString))
                            cmd12.ExecuteNonQuery()
                        End If

                        ' Each r1 row uses two article numbers. Worked case: starting at radif 1,
                        ' the first checked row posts articles 1 and 2 and the next checked row
                        ' posts 3 and 4.
                        radif = radif + 1
                    End If

                    ' r2 branch: the outcome of the pardakht2 lookup below, filtered on noe_chek
                    ' with a fixed label, picks one of two posting patterns. A match posts a debit
                    ' from pish_farz row 33 and credits from pardakht_daramad; no match posts a
                    ' debit from row 36 and a credit from row 35.
                    If Form_Kh_PardakhtAmaliyat.r2.Checked = True Then
                        da2 = New DataTable
                        da4 = New DataTable
                        dat2 = New DataTable

                        ' Only the row count of dat2 is used. Its single column is never read.
                        dat2 = objDbfunctions.FunQry("SELECT code_g_h_a  from pardakht2 where  noe_chek=N'عادی' and  id = '" & Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        If dat2.Rows.Count > 0 Then
                            ' The pish_farz row with r = 33 supplies the debit account. When that
                            ' row is missing, the debit article is skipped and radif stays where
                            ' it is.
                            da2 = objDbfunctions.FunQry("select * from  pish_farz where  salmali='" & set_data.id_salmali & "' and  r = 33  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            If da2.Rows.Count > 0 Then
                                cmd4 = New SqlCommand
                                cmd4.Connection = ClsFunction.setcon()
                                cmd4.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@sh_atf,@noe_atf)"
                                cmd4.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                cmd4.Parameters.AddWithValue("@code_s", code_sanad)
                                cmd4.Parameters.AddWithValue("@r", radif)

                                ' code_h is looked up in code_hasab from the five named pish_farz
                                ' parts, and Rows(0) must exist. code_g to code_t are then read by
                                ' ordinals 4 to 7 of select *, so those columns must be code_g,
                                ' code_k, code_m and code_t in that order.
                                da4 = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & Val(da2.Rows(0)("code_g").ToString) & " and code_k=" & Val(da2.Rows(0)("code_k").ToString) & " and code_m=" & Val(da2.Rows(0)("code_m").ToString) & " and code_t=" & Val(da2.Rows(0)("code_t").ToString) & " and  code_t2=" & Val(da2.Rows(0)("code_t2").ToString) & " and salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                cmd4.Parameters.AddWithValue("@code_h", Trim(da4.Rows(0)(0).ToString))
                                cmd4.Parameters.AddWithValue("@code_g", da2.Rows(0)(4).ToString)
                                cmd4.Parameters.AddWithValue("@code_k", da2.Rows(0)(5).ToString)
                                cmd4.Parameters.AddWithValue("@code_m", da2.Rows(0)(6).ToString)
                                cmd4.Parameters.AddWithValue("@code_t", da2.Rows(0)(7).ToString)
                                cmd4.Parameters.AddWithValue("@code_mh", 0)
                                cmd4.Parameters.AddWithValue("@code_h_m", Trim(da4.Rows(0)(0).ToString))
                                cmd4.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                                ' The debit carries the full cell 1 amount. The credits below come
                                ' from pardakht_daramad, not from the grid.
                                cmd4.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(1).Value.ToString))
                                cmd4.Parameters.AddWithValue("@mab_bas", 0)
                                cmd4.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmd4.Parameters.AddWithValue("@code_a", set_data.code_a)
                                cmd4.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                cmd4.Parameters.AddWithValue("@code_b", set_data.code_b)
                                cmd4.Parameters.AddWithValue("@code_da", set_data.code_da)
                                cmd4.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                cmd4.Parameters.AddWithValue("@code_t2", da2.Rows(0)("code_t2").ToString)

                                cmd4.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_PardakhtAmaliyat.t1.Text))
                                cmd4.Parameters.AddWithValue("@noe_atf", "برگشت چک پرداختی")
                                cmd4.ExecuteNonQuery()
                                radif = radif + 1
                            End If
                            dat = New DataTable
                            da8 = New DataTable
                            da11 = New DataTable
                            ' One credit article is inserted for each pardakht_daramad row with
                            ' this id. Column 6 of each row is its amount, so the document
                            ' balances only when those amounts add up to the cell 1 debit. Worked
                            ' case: a debit of 900 against rows of 600 and 300.
                            dat = objDbfunctions.FunQry("select *   from    pardakht_daramad  where id ='" & Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(10).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                            If dat.Rows.Count > 0 Then
                                j = 0
                                For j = 0 To dat.Rows.Count - 1
                                    cmd7 = New SqlCommand
                                    cmd7.Connection = ClsFunction.setcon()
                                    cmd7.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3, sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@code_m1,@code_m2,@code_m3,@sh_atf,@noe_atf)"
                                    cmd7.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                    cmd7.Parameters.AddWithValue("@code_s", code_sanad)
                                    cmd7.Parameters.AddWithValue("@r", radif)

                                    ' The account code for each credit is looked up in code_hasab
                                    ' from that row's *_daramad parts. Rows(0) is read without a
                                    ' count check, so each such combination must exist.
                                    da8 = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & Val(dat.Rows(j)("code_g_daramad").ToString) & " and code_k=" & Val(dat.Rows(j)("code_k_daramad").ToString) & " and code_m=" & Val(dat.Rows(j)("code_m_daramad").ToString) & " and code_t=" & Val(dat.Rows(j)("code_t_daramad").ToString) & " and  code_t2=" & Val(dat.Rows(j)("code_t2_daramad").ToString) & " and salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                    cmd7.Parameters.AddWithValue("@code_h", Trim(da8.Rows(0)(0).ToString))
                                    cmd7.Parameters.AddWithValue("@code_g", dat.Rows(j)(1).ToString)
                                    cmd7.Parameters.AddWithValue("@code_k", dat.Rows(j)(2).ToString)
                                    cmd7.Parameters.AddWithValue("@code_m", dat.Rows(j)(3).ToString)
                                    cmd7.Parameters.AddWithValue("@code_t", dat.Rows(j)(4).ToString)

                                    ' A matching code_hasabvabaste row turns code_mh into its
                                    ' code_h, and code_h_m becomes the two codes joined. Worked
                                    ' case: "1101" and "2005" give "11012005". Without a match,
                                    ' code_mh is 0 and code_h_m equals code_h alone.
                                    da11 = objDbfunctions.FunQry("select code_h from  code_hasabvabaste where code_groh =" & Val(dat.Rows(j)("code_gv_daramad").ToString) & " and code_m=" & Val(dat.Rows(j)("code_zv_daramad").ToString) & " and code_m1=" & Val(dat.Rows(j)("code_m1_daramad").ToString) & " and code_m2=" & Val(dat.Rows(j)("code_m2_daramad").ToString) & " and  code_m3=" & Val(dat.Rows(j)("code_m3_daramad").ToString) & " and salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                    If da11.Rows.Count > 0 Then
                                        cmd7.Parameters.AddWithValue("@code_mh", Trim(da11.Rows(0)(0).ToString))
                                        cmd7.Parameters.AddWithValue("@code_h_m", Trim(Trim(da8.Rows(0)(0).ToString) & Trim(da11.Rows(0)(0).ToString)))
                                    Else
                                        cmd7.Parameters.AddWithValue("@code_mh", 0)
                                        cmd7.Parameters.AddWithValue("@code_h_m", Trim(Trim(da8.Rows(0)(0).ToString)))
                                    End If
                                    cmd7.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                                    cmd7.Parameters.AddWithValue("@mab_bad", 0)
                                    cmd7.Parameters.AddWithValue("@mab_bas", dat.Rows(j)(6).ToString)

                                    cmd7.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                    cmd7.Parameters.AddWithValue("@code_a", set_data.code_a)
                                    cmd7.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                    cmd7.Parameters.AddWithValue("@code_b", set_data.code_b)
                                    cmd7.Parameters.AddWithValue("@code_da", set_data.code_da)
                                    cmd7.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                    ' code_t2, code_goroh and code_zirgoroh are read by ordinals
                                    ' 5, 8 and 9 of the pardakht_daramad row. code_m1 to code_m3
                                    ' are read by column name.
                                    cmd7.Parameters.AddWithValue("@code_t2", dat.Rows(j)(5).ToString)
                                    cmd7.Parameters.AddWithValue("@code_goroh", dat.Rows(j)(8).ToString)
                                    cmd7.Parameters.AddWithValue("@code_zirgoroh", dat.Rows(j)(9).ToString)
                                    cmd7.Parameters.AddWithValue("@code_m1", dat.Rows(j)("code_m1_daramad").ToString)
                                    cmd7.Parameters.AddWithValue("@code_m2", dat.Rows(j)("code_m2_daramad").ToString)
                                    cmd7.Parameters.AddWithValue("@code_m3", dat.Rows(j)("code_m3_daramad").ToString)
                                    cmd7.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_PardakhtAmaliyat.t1.Text))
                                    cmd7.Parameters.AddWithValue("@noe_atf", "برگشت چک پرداختی")
                                    cmd7.ExecuteNonQuery()
                                    ' Each pardakht_daramad row takes its own article number, so
                                    ' three rows advance radif by three.
                                    radif = radif + 1
                                Next
                            End If
                        End If
                        ' Used when the pardakht2 record does not match the noe_chek filter. The
                        ' pish_farz rows r = 36 and r = 35 give a debit and a credit of the same
                        ' cell 1 amount. Each is posted only if its pish_farz row exists, so a
                        ' missing row leaves a single-sided entry.
                        If dat2.Rows.Count < 1 Then


                            da2 = objDbfunctions.FunQry("select * from  pish_farz where  salmali='" & set_data.id_salmali & "' and  r = 36  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            If da2.Rows.Count > 0 Then
                                cmd6 = New SqlCommand
                                cmd6.Connection = ClsFunction.setcon()
                                cmd6.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@sh_atf,@noe_atf)"
                                cmd6.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                cmd6.Parameters.AddWithValue("@code_s", code_sanad)
                                cmd6.Parameters.AddWithValue("@r", radif)

                                da4 = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & Val(da2.Rows(0)("code_g").ToString) & " and code_k=" & Val(da2.Rows(0)("code_k").ToString) & " and code_m=" & Val(da2.Rows(0)("code_m").ToString) & " and code_t=" & Val(da2.Rows(0)("code_t").ToString) & " and  code_t2=" & Val(da2.Rows(0)("code_t2").ToString) & " and salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                cmd6.Parameters.AddWithValue("@code_h", Trim(da4.Rows(0)(0).ToString))
                                cmd6.Parameters.AddWithValue("@code_g", da2.Rows(0)(4).ToString)
                                cmd6.Parameters.AddWithValue("@code_k", da2.Rows(0)(5).ToString)
                                cmd6.Parameters.AddWithValue("@code_m", da2.Rows(0)(6).ToString)
                                cmd6.Parameters.AddWithValue("@code_t", da2.Rows(0)(7).ToString)
                                cmd6.Parameters.AddWithValue("@code_mh", 0)
                                cmd6.Parameters.AddWithValue("@code_h_m", Trim(da4.Rows(0)(0).ToString))
                                cmd6.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                                cmd6.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(1).Value.ToString))
                                cmd6.Parameters.AddWithValue("@mab_bas", 0)

                                cmd6.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmd6.Parameters.AddWithValue("@code_a", set_data.code_a)
                                cmd6.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                cmd6.Parameters.AddWithValue("@code_b", set_data.code_b)
                                cmd6.Parameters.AddWithValue("@code_da", set_data.code_da)
                                cmd6.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                cmd6.Parameters.AddWithValue("@code_t2", da2.Rows(0)("code_t2").ToString)

                                cmd6.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_PardakhtAmaliyat.t1.Text))
                                cmd6.Parameters.AddWithValue("@noe_atf", "برگشت چک پرداختی")
                                cmd6.ExecuteNonQuery()
                                radif = radif + 1
                            End If
                            '........................................................پرداخت از محل صندوق
                            da2 = objDbfunctions.FunQry("select * from  pish_farz where  salmali='" & set_data.id_salmali & "' and  r = 35  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            ' The credit leg uses the pish_farz row r = 35. It mirrors the debit
                            ' just above, with mab_bas taking the cell 1 amount and mab_bad 0.
                            If da2.Rows.Count > 0 Then
                                cmd8 = New SqlCommand
                                cmd8.Connection = ClsFunction.setcon()
                                cmd8.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@sh_atf,@noe_atf)"
                                cmd8.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                cmd8.Parameters.AddWithValue("@code_s", code_sanad)
                                cmd8.Parameters.AddWithValue("@r", radif)

                                da4 = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & Val(da2.Rows(0)("code_g").ToString) & " and code_k=" & Val(da2.Rows(0)("code_k").ToString) & " and code_m=" & Val(da2.Rows(0)("code_m").ToString) & " and code_t=" & Val(da2.Rows(0)("code_t").ToString) & " and  code_t2=" & Val(da2.Rows(0)("code_t2").ToString) & " and salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                cmd8.Parameters.AddWithValue("@code_h", Trim(da4.Rows(0)(0).ToString))
                                cmd8.Parameters.AddWithValue("@code_g", da2.Rows(0)(4).ToString)
                                cmd8.Parameters.AddWithValue("@code_k", da2.Rows(0)(5).ToString)
                                cmd8.Parameters.AddWithValue("@code_m", da2.Rows(0)(6).ToString)
                                cmd8.Parameters.AddWithValue("@code_t", da2.Rows(0)(7).ToString)
                                cmd8.Parameters.AddWithValue("@code_mh", 0)
                                cmd8.Parameters.AddWithValue("@code_h_m", Trim(da4.Rows(0)(0).ToString))
                                cmd8.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                                cmd8.Parameters.AddWithValue("@mab_bad", 0)
                                cmd8.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(1).Value.ToString))

                                cmd8.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmd8.Parameters.AddWithValue("@code_a", set_data.code_a)
                                cmd8.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                cmd8.Parameters.AddWithValue("@code_b", set_data.code_b)
                                cmd8.Parameters.AddWithValue("@code_da", set_data.code_da)
                                cmd8.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                cmd8.Parameters.AddWithValue("@code_t2", da2.Rows(0)("code_t2").ToString)

                                cmd8.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_PardakhtAmaliyat.t1.Text))
                                cmd8.Parameters.AddWithValue("@noe_atf", "برگشت چک پرداختی")
                                cmd8.ExecuteNonQuery()
                                radif = radif + 1
                            End If
                        End If

                        da5 = New DataTable


                        ' pardakht_show supplies the bank account parts used to find the cheque in
                        ' moror_dasta_chek. da5.Rows(0) is read without a count check, so this
                        ' record must exist for the id.
                        da5 = objDbfunctions.FunQry("SELECT code_g_h_a,code_k_h_a,code_m_h_a,code_t_h_a,code_t2_h_a  from  pardakht_show where  id = '" & Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        cmd13 = New SqlCommand
                        cmd13.Connection = ClsFunction.setcon()
                        cmd13.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d   where code_gb ='" & Val(da5.Rows(0)(0).ToString) & "'  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_kb ='" & Val(da5.Rows(0)(1).ToString) & "'and code_mb ='" & Val(da5.Rows(0)(2).ToString) & "' and  code_tb ='" & Val(da5.Rows(0)(3).ToString) & "'  and  code_t2b ='" & Val(da5.Rows(0)(4).ToString) & "' and sh_chek='" & Val(Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString)) & "' "
                        cmd13.CommandType = Data.CommandType.Text
                        cmd13.Parameters.AddWithValue("@mablag", 0)
                        cmd13.Parameters.AddWithValue("@date_ch", "")
                        cmd13.Parameters.AddWithValue("@code_dar", "")
                        cmd13.Parameters.AddWithValue("@name_dar", "")
                        cmd13.Parameters.AddWithValue("@code_g_dar", 0)
                        cmd13.Parameters.AddWithValue("@code_k_dar", 0)
                        cmd13.Parameters.AddWithValue("@code_m_dar", 0)
                        cmd13.Parameters.AddWithValue("@code_t_dar", 0)
                        cmd13.Parameters.AddWithValue("@vazeat", "0")
                        cmd13.Parameters.AddWithValue("@code_t2_dar", 0)
                        cmd13.Parameters.AddWithValue("@code_goroh_d", 0)
                        cmd13.Parameters.AddWithValue("@code_zirgoroh_d", 0)
                        cmd13.ExecuteNonQuery()


                        radif = radif + 1
                    End If

                    ' r3 branch: repeats the r2 flow step for step, with its own tables and its
                    ' own noe_atf label. The same pish_farz rows 33, 35 and 36, the same
                    ' pardakht_daramad credits and the same moror_dasta_chek reset are used.
                    If Form_Kh_PardakhtAmaliyat.r3.Checked = True Then
                        da7 = New DataTable
                        da14 = New DataTable
                        dat3 = New DataTable

                        ' As in r2, only the number of rows returned by this filtered pardakht2
                        ' lookup is used, and it chooses the branch below.
                        dat3 = objDbfunctions.FunQry("SELECT code_g_h_a  from pardakht2 where  noe_chek=N'عادی' and  id = '" & Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        If dat3.Rows.Count > 0 Then
                            ' The debit account comes from pish_farz r = 33. A missing row skips
                            ' this article without advancing radif.
                            da7 = objDbfunctions.FunQry("select * from  pish_farz where  salmali='" & set_data.id_salmali & "' and  r = 33  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            If da7.Rows.Count > 0 Then
                                cmd15 = New SqlCommand
                                cmd15.Connection = ClsFunction.setcon()
                                cmd15.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@sh_atf,@noe_atf)"
                                cmd15.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                cmd15.Parameters.AddWithValue("@code_s", code_sanad)
                                cmd15.Parameters.AddWithValue("@r", radif)

                                da14 = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & Val(da7.Rows(0)("code_g").ToString) & " and code_k=" & Val(da7.Rows(0)("code_k").ToString) & " and code_m=" & Val(da7.Rows(0)("code_m").ToString) & " and code_t=" & Val(da7.Rows(0)("code_t").ToString) & " and  code_t2=" & Val(da7.Rows(0)("code_t2").ToString) & " and salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                cmd15.Parameters.AddWithValue("@code_h", Trim(da14.Rows(0)(0).ToString))
                                cmd15.Parameters.AddWithValue("@code_g", da7.Rows(0)(4).ToString)
                                cmd15.Parameters.AddWithValue("@code_k", da7.Rows(0)(5).ToString)
                                cmd15.Parameters.AddWithValue("@code_m", da7.Rows(0)(6).ToString)
                                cmd15.Parameters.AddWithValue("@code_t", da7.Rows(0)(7).ToString)
                                cmd15.Parameters.AddWithValue("@code_mh", 0)
                                cmd15.Parameters.AddWithValue("@code_h_m", Trim(da14.Rows(0)(0).ToString))

                                cmd15.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                                cmd15.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(1).Value.ToString))
                                cmd15.Parameters.AddWithValue("@mab_bas", 0)
                                cmd15.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmd15.Parameters.AddWithValue("@code_a", set_data.code_a)
                                cmd15.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                cmd15.Parameters.AddWithValue("@code_b", set_data.code_b)
                                cmd15.Parameters.AddWithValue("@code_da", set_data.code_da)
                                cmd15.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                cmd15.Parameters.AddWithValue("@code_t2", da7.Rows(0)("code_t2").ToString)

                                cmd15.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_PardakhtAmaliyat.t1.Text))
                                cmd15.Parameters.AddWithValue("@noe_atf", "عودت چک پرداختی")
                                cmd15.ExecuteNonQuery()
                                radif = radif + 1
                            End If
                            da12 = New DataTable
                            da16 = New DataTable
                            da15 = New DataTable
                            ' The credit articles are built per pardakht_daramad row, using k
                            ' instead of j as the loop index. The same ordinal column layout as in
                            ' r2 is assumed.
                            da12 = objDbfunctions.FunQry("select *   from    pardakht_daramad  where id ='" & Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(10).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                            If da12.Rows.Count > 0 Then
                                k = 0
                                For k = 0 To da12.Rows.Count - 1
                                    cmd17 = New SqlCommand
                                    cmd17.Connection = ClsFunction.setcon()
                                    cmd17.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3, sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@code_m1,@code_m2,@code_m3,@sh_atf,@noe_atf)"
                                    cmd17.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                    cmd17.Parameters.AddWithValue("@code_s", code_sanad)
                                    cmd17.Parameters.AddWithValue("@r", radif)

                                    da16 = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & Val(da12.Rows(k)("code_g_daramad").ToString) & " and code_k=" & Val(da12.Rows(k)("code_k_daramad").ToString) & " and code_m=" & Val(da12.Rows(k)("code_m_daramad").ToString) & " and code_t=" & Val(da12.Rows(k)("code_t_daramad").ToString) & " and  code_t2=" & Val(da12.Rows(k)("code_t2_daramad").ToString) & " and salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                    cmd17.Parameters.AddWithValue("@code_h", Trim(da16.Rows(0)(0).ToString))
                                    cmd17.Parameters.AddWithValue("@code_g", da12.Rows(k)(1).ToString)
                                    cmd17.Parameters.AddWithValue("@code_k", da12.Rows(k)(2).ToString)
                                    cmd17.Parameters.AddWithValue("@code_m", da12.Rows(k)(3).ToString)
                                    cmd17.Parameters.AddWithValue("@code_t", da12.Rows(k)(4).ToString)

                                    ' The code_hasabvabaste match decides code_mh and code_h_m
                                    ' exactly as in the r2 loop.
                                    da15 = objDbfunctions.FunQry("select code_h from  code_hasabvabaste where code_groh =" & Val(da12.Rows(k)("code_gv_daramad").ToString) & " and code_m=" & Val(da12.Rows(k)("code_zv_daramad").ToString) & " and code_m1=" & Val(da12.Rows(k)("code_m1_daramad").ToString) & " and code_m2=" & Val(da12.Rows(k)("code_m2_daramad").ToString) & " and  code_m3=" & Val(da12.Rows(k)("code_m3_daramad").ToString) & " and salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                    If da15.Rows.Count > 0 Then
                                        cmd17.Parameters.AddWithValue("@code_mh", Trim(da15.Rows(0)(0).ToString))
                                        cmd17.Parameters.AddWithValue("@code_h_m", Trim(Trim(da16.Rows(0)(0).ToString) & Trim(da15.Rows(0)(0).ToString)))
                                    Else
                                        cmd17.Parameters.AddWithValue("@code_mh", 0)
                                        cmd17.Parameters.AddWithValue("@code_h_m", Trim(Trim(da16.Rows(0)(0).ToString)))
                                    End If
                                    cmd17.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                                    cmd17.Parameters.AddWithValue("@mab_bad", 0)
                                    cmd17.Parameters.AddWithValue("@mab_bas", da12.Rows(k)(6).ToString)

                                    cmd17.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                    cmd17.Parameters.AddWithValue("@code_a", set_data.code_a)
                                    cmd17.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                    cmd17.Parameters.AddWithValue("@code_b", set_data.code_b)
                                    cmd17.Parameters.AddWithValue("@code_da", set_data.code_da)
                                    cmd17.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                    cmd17.Parameters.AddWithValue("@code_t2", da12.Rows(k)(5).ToString)
                                    cmd17.Parameters.AddWithValue("@code_goroh", da12.Rows(k)(8).ToString)
                                    cmd17.Parameters.AddWithValue("@code_zirgoroh", da12.Rows(k)(9).ToString)
                                    cmd17.Parameters.AddWithValue("@code_m1", da12.Rows(k)("code_m1_daramad").ToString)
                                    cmd17.Parameters.AddWithValue("@code_m2", da12.Rows(k)("code_m2_daramad").ToString)
                                    cmd17.Parameters.AddWithValue("@code_m3", da12.Rows(k)("code_m3_daramad").ToString)
                                    cmd17.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_PardakhtAmaliyat.t1.Text))
                                    cmd17.Parameters.AddWithValue("@noe_atf", "عودت چک پرداختی")
                                    cmd17.ExecuteNonQuery()
                                    radif = radif + 1
                                Next

                            End If
                        End If
                        ' Pattern used when the pardakht2 record does not match the noe_chek
                        ' filter: debit from pish_farz r = 36, then credit from r = 35, each of
                        ' the cell 1 amount.
                        If dat3.Rows.Count < 1 Then
                            da7 = objDbfunctions.FunQry("select * from  pish_farz where  salmali='" & set_data.id_salmali & "' and  r = 36  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            If da7.Rows.Count > 0 Then
                                cmd16 = New SqlCommand
                                cmd16.Connection = ClsFunction.setcon()
                                cmd16.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@sh_atf,@noe_atf)"
                                cmd16.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                cmd16.Parameters.AddWithValue("@code_s", code_sanad)
                                cmd16.Parameters.AddWithValue("@r", radif)

                                da14 = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & Val(da7.Rows(0)("code_g").ToString) & " and code_k=" & Val(da7.Rows(0)("code_k").ToString) & " and code_m=" & Val(da7.Rows(0)("code_m").ToString) & " and code_t=" & Val(da7.Rows(0)("code_t").ToString) & " and  code_t2=" & Val(da7.Rows(0)("code_t2").ToString) & " and salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                cmd16.Parameters.AddWithValue("@code_h", Trim(da14.Rows(0)(0).ToString))
                                cmd16.Parameters.AddWithValue("@code_g", da7.Rows(0)(4).ToString)
                                cmd16.Parameters.AddWithValue("@code_k", da7.Rows(0)(5).ToString)
                                cmd16.Parameters.AddWithValue("@code_m", da7.Rows(0)(6).ToString)
                                cmd16.Parameters.AddWithValue("@code_t", da7.Rows(0)(7).ToString)
                                cmd16.Parameters.AddWithValue("@code_mh", 0)
                                cmd16.Parameters.AddWithValue("@code_h_m", Trim(da14.Rows(0)(0).ToString))
                                cmd16.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                                cmd16.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(1).Value.ToString))
                                cmd16.Parameters.AddWithValue("@mab_bas", 0)

                                cmd16.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmd16.Parameters.AddWithValue("@code_a", set_data.code_a)
                                cmd16.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                cmd16.Parameters.AddWithValue("@code_b", set_data.code_b)
                                cmd16.Parameters.AddWithValue("@code_da", set_data.code_da)
                                cmd16.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                cmd16.Parameters.AddWithValue("@code_t2", da7.Rows(0)("code_t2").ToString)

                                cmd16.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_PardakhtAmaliyat.t1.Text))
                                cmd16.Parameters.AddWithValue("@noe_atf", "عودت چک پرداختی")
                                cmd16.ExecuteNonQuery()
                                radif = radif + 1
                            End If


                            '........................................................پرداخت از محل صندوق
                            da7 = objDbfunctions.FunQry("select * from  pish_farz where  salmali='" & set_data.id_salmali & "' and  r = 35  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            ' The credit leg of the pair. It is posted only when pish_farz has the
                            ' r = 35 row.
                            If da7.Rows.Count > 0 Then
                                cmd14 = New SqlCommand
                                cmd14.Connection = ClsFunction.setcon()
                                cmd14.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@sh_atf,@noe_atf)"
                                cmd14.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                cmd14.Parameters.AddWithValue("@code_s", code_sanad)
                                cmd14.Parameters.AddWithValue("@r", radif)

                                da14 = objDbfunctions.FunQry("select code_h from  code_hasab where code_g=" & Val(da7.Rows(0)("code_g").ToString) & " and code_k=" & Val(da7.Rows(0)("code_k").ToString) & " and code_m=" & Val(da7.Rows(0)("code_m").ToString) & " and code_t=" & Val(da7.Rows(0)("code_t").ToString) & " and  code_t2=" & Val(da7.Rows(0)("code_t2").ToString) & " and salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                cmd14.Parameters.AddWithValue("@code_h", Trim(da14.Rows(0)(0).ToString))
                                cmd14.Parameters.AddWithValue("@code_g", da7.Rows(0)(4).ToString)
                                cmd14.Parameters.AddWithValue("@code_k", da7.Rows(0)(5).ToString)
                                cmd14.Parameters.AddWithValue("@code_m", da7.Rows(0)(6).ToString)
                                cmd14.Parameters.AddWithValue("@code_t", da7.Rows(0)(7).ToString)
                                cmd14.Parameters.AddWithValue("@code_mh", 0)
                                cmd14.Parameters.AddWithValue("@code_h_m", Trim(da14.Rows(0)(0).ToString))
                                cmd14.Parameters.AddWithValue("@sharh_articl", sharh_articl)
                                cmd14.Parameters.AddWithValue("@mab_bad", 0)
                                cmd14.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(1).Value.ToString))

                                cmd14.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmd14.Parameters.AddWithValue("@code_a", set_data.code_a)
                                cmd14.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                cmd14.Parameters.AddWithValue("@code_b", set_data.code_b)
                                cmd14.Parameters.AddWithValue("@code_da", set_data.code_da)
                                cmd14.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                cmd14.Parameters.AddWithValue("@code_t2", da7.Rows(0)("code_t2").ToString)

                                cmd14.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_PardakhtAmaliyat.t1.Text))
                                cmd14.Parameters.AddWithValue("@noe_atf", "عودت چک پرداختی")
                                cmd14.ExecuteNonQuery()
                                radif = radif + 1
                            End If
                        End If

                        da13 = New DataTable

                        ' The bank account parts for the moror_dasta_chek match come from
                        ' pardakht_show. Row 0 must exist.
                        da13 = objDbfunctions.FunQry("SELECT code_g_h_a,code_k_h_a,code_m_h_a,code_t_h_a,code_t2_h_a  from  pardakht_show where  id = '" & Val(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        cmd18 = New SqlCommand
                        cmd18.Connection = ClsFunction.setcon()
                        cmd18.CommandText = " update moror_dasta_chek set mablag='0',date_ch='',code_dar='',name_dar='',code_g_dar=0,code_k_dar=0,code_m_dar=0,code_t_dar=0,vazeat=0,code_t2_dar=0,code_goroh_d=0,code_zirgoroh_d=0   where code_gb ='" & Val(da13.Rows(0)(0).ToString) & "'  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_kb ='" & Val(da13.Rows(0)(1).ToString) & "'and code_mb ='" & Val(da13.Rows(0)(2).ToString) & "' and  code_tb ='" & Val(da13.Rows(0)(3).ToString) & "'  and  code_t2b ='" & Val(da13.Rows(0)(4).ToString) & "' and sh_chek='" & Val(Trim(Form_Kh_PardakhtAmaliyat.DataGridView1.Rows(i).Cells(2).Value.ToString)) & "' "
                        cmd18.CommandType = Data.CommandType.Text
                        cmd18.ExecuteNonQuery()


                        radif = radif + 1
                    End If

                End If

            End If
        Next
        ' After the loop, the PardakhtAmaliyat1 record whose code equals the trimmed t1 text gets
        ' code_s = code_sanad, which links the operation to its document. This also runs when no
        ' grid row was checked, so in new mode an empty header is still linked.
        cmd5 = New SqlCommand
        cmd5.Connection = Fensaro.set_data.con
        cmd5.CommandText = " update PardakhtAmaliyat1 set code_s=@code_s where code=@code and salmali='" & set_data.id_salmali & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        cmd5.CommandType = CommandType.Text
        cmd5.Parameters.AddWithValue("@code_s", code_sanad)
        cmd5.Parameters.AddWithValue("@code", Trim(Form_Kh_PardakhtAmaliyat.t1.Text))

        cmd5.ExecuteNonQuery()

        ' The document number is shown in t3, c1 is moved to index 1, and db_show refreshes the
        ' other form before the function reports success.
        Form_Kh_PardakhtAmaliyat.t3.Text = code_sanad
        Form_Kh_PardakhtAmaliyat.c1.SelectedIndex = 1

        Form_Kh_PardakhtAmaliyat.db_show()
        ' Only the DataSet reference is dropped here. The commands created above are left to the
        ' garbage collector.
        ds7 = Nothing
        Return True

    End Function


End Class
