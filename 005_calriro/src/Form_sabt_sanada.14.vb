' Posts the checks selected on Form_Kh_Nagd as lines of an accounting document in sanad1 and
' sanad2. The lines go either into a new header or into the document selected in DataGridView2.
' sabt_Form_Kh_Nagd validates the input, fixes the document number snd and the next row number
' snd_de, then walks DataGridView1. For each checked row it inserts sanad2 lines chosen by the
' row's cell 43 value, the Form_Kh_Nagd.nagde flag and set_narmafzar.NoeMali. AddScopeParameters
' and QueryTable bind the id_salmali, code_a, code_sh, code_b, code_da and code_dy values used by
' nearly every statement, so lookups and inserts stay within that scope. Option Compare Text turns
' the string comparisons here, including the textual date checks and the cell 43 tests, into
' case-insensitive text comparisons.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits Form

    ''' <summary>
    ''' Returns True only when it reaches its last statement; every early exit leaves the False set
    ''' on the next line. It takes no arguments and reads sabt_new, the scope fields and
    ''' Form_Kh_Nagd's grid and text boxes directly. In new-document mode the header is written
    ''' before the row loop, so every line in the loop is appended to a header that already exists.
    ''' </summary>
    Private Function sabt_Form_Kh_Nagd() As Boolean
        sabt_Form_Kh_Nagd = False

        ' Runs before any query in this method. When test_hasab returns false for the five codes
        ' held by Form_Kh_Nagd and the literal label, the method ends with False and reads or
        ' writes nothing here.
        If Not test_hasab(Form_Kh_Nagd.code_gb, Form_Kh_Nagd.code_kb, Form_Kh_Nagd.code_mb, Form_Kh_Nagd.code_tb, Form_Kh_Nagd.code_t2b, "حساب بانک") Then Exit Function

        ' One adapter and one DataSet serve all the header queries below. Each Fill targets a
        ' differently named table (sanad2, sanad1, sanad, sanad11), so the results stay apart and
        ' each is read back by that name.
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        ' The select command is built once and only its CommandText changes between fills. The six
        ' scope parameters added here, plus @code_s in existing-document mode, therefore stay
        ' attached to every query that follows.
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = ClsFunction.setcon
        AddScopeParameters(da.SelectCommand)


        ' snd is the code_s that every sanad2 insert uses. snd_de is the r of the next line and is
        ' incremented after every insert, so the lines of one document are numbered consecutively
        ' from where the document left off.
        Dim snd, snd_de As Integer
        snd = 0
        snd_de = 0
        ' Existing-document mode: the lines are appended to the document whose number is in cell 0
        ' of DataGridView2's current row.
        If (Not sabt_new) Then
            ' With an empty DataGridView2 there is no current document, so the method returns
            ' False before touching the database.
            If (DataGridView2.Rows.Count < 1) Then Exit Function
            da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            ' max(r) always yields one row, even when the document has no lines. In that case the
            ' NULL becomes an empty string, Val gives 0 and snd_de starts at 1.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")
            da.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad1")
            ' After trimming, the t2 text must equal the stored date_s of the chosen document,
            ' compared as text. On a mismatch the message is shown, dg_show refreshes the list and
            ' the method returns False with nothing written.
            If Not (Trim(ds.Tables("sanad1").Rows(0).Item(0)) = Trim(Form_Kh_Nagd.t2.Text)) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            ' Val reads the leading number of the cell text, so both values are numeric even
            ' though they come from strings.
            snd = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            snd_de = Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1
        End If
        ' New-document mode: a header is inserted into sanad1 with the next free code_s for the
        ' current scope, and its lines start at r = 1.
        If (sabt_new) Then
            ' The newest date_s across all documents of the scope is fetched so that an earlier
            ' form date can be rejected.
            da.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad")
            ' Dates are compared as text, so the ordering holds while the date strings share one
            ' fixed-width layout. With no document yet, max returns NULL whose text is empty, and
            ' no non-empty t2 text sorts before the empty string, so the check passes. And does
            ' not short-circuit, so Form_sanad_ha1a.TestControlDate is called every time; the
            ' rejection applies only when it returns True.
            If (Form_Kh_Nagd.t2.Text < ds.Tables("sanad").Rows(0).Item(0).ToString) And Form_sanad_ha1a.TestControlDate() Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            ' The next document number is max(code_s) + 1 within the scope. With no documents, max
            ' is NULL, its text is empty, Val gives 0 and the new number is 1; with documents up
            ' to 57 it is 58.
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad11")
            Dim code_sanad_jadid As Integer
            If ds.Tables("sanad11").Rows.Count > 0 Then
                code_sanad_jadid = Val(ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                code_sanad_jadid = 1
            End If

            ' The header insert binds every parameter by hand instead of calling
            ' AddScopeParameters. It uses the same six scope values, so the header is stored under
            ' the scope that the lookups use.
            Dim cmdsan As New SqlCommand()
            cmdsan.Connection = ClsFunction.setcon

            cmdsan.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmdsan.Parameters.AddWithValue("@salmali", id_salmali)
            cmdsan.Parameters.AddWithValue("@code_s", code_sanad_jadid)
            ' The header's date_s is the raw t2 text, the same value the date checks above compare
            ' as text.
            cmdsan.Parameters.AddWithValue("@date_s", Form_Kh_Nagd.t2.Text)
            cmdsan.Parameters.AddWithValue("@sharh", "")
            ' taraz is stored as True, sabt_m takes SabtSanadN and sabt_g is stored as False.
            ' sharh was left empty just above.
            cmdsan.Parameters.AddWithValue("@taraz", True)
            cmdsan.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            cmdsan.Parameters.AddWithValue("@sabt_g", False)
            cmdsan.Parameters.AddWithValue("@code_a", code_a)
            cmdsan.Parameters.AddWithValue("@code_sh", code_sh)
            cmdsan.Parameters.AddWithValue("@code_b", code_b)
            cmdsan.Parameters.AddWithValue("@code_da", code_da)
            cmdsan.Parameters.AddWithValue("@code_dy", code_dy)
            cmdsan.ExecuteNonQuery()

            ' A second statement sets Atf of the new header to its own code_s. It must follow the
            ' insert because it matches by code_s and the scope, and no row matches until the
            ' header exists. Both @atf and @code_s are bound as the string form of the new number.
            Dim cmdatf As New SqlCommand("update sanad1 set Atf=@atf  where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", ClsFunction.setcon)
            AddScopeParameters(cmdatf)
            cmdatf.Parameters.AddWithValue("@atf", code_sanad_jadid.ToString())
            cmdatf.Parameters.AddWithValue("@code_s", code_sanad_jadid.ToString())
            cmdatf.ExecuteNonQuery()
            ' From here on the new document is handled like an existing one with no lines: every
            ' inserted line uses snd as code_s and numbering starts at r = 1.
            snd = code_sanad_jadid
            snd_de = 1
        Else
            ' In existing-document mode, test_sand is consulted with the document number and an
            ' empty string, after the date check has passed. A false result ends the method with
            ' False before any line is inserted.
            If (Not test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "")) Then Exit Function
        End If

        ' Every row of Form_Kh_Nagd.DataGridView1 is visited, but only rows whose cell 8 holds
        ' True produce lines. Within one row the blocks run in this order: the 'hogogi' pair, the
        ' 'bargashti' pair, then either the nagde block or the non-nagde block. snd_de keeps
        ' counting across all of them and across rows.
        For i As Integer = 0 To Form_Kh_Nagd.DataGridView1.Rows.Count - 1


            ' The DBNull test comes first, so a row whose cell 8 was never set is skipped instead
            ' of being compared with True.
            If (Not IsDBNull(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(8).Value)) Then
                If (Form_Kh_Nagd.DataGridView1.Rows(i).Cells(8).Value = True) Then

                    ' str becomes sharh_articl of every line posted for this row. It is one of two
                    ' fixed prefixes chosen by r1.Checked, then the trimmed t1 text, ' - ' and the
                    ' trimmed cell 2 text. When t6 is not blank, ' - ' and its trimmed text are
                    ' appended.
                    Dim str As String = ""
                    If (Form_Kh_Nagd.r1.Checked = True) Then
                        str = "نقد کردن چک" & Trim(Form_Kh_Nagd.t1.Text) & " - " & Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString())
                    Else
                        str = "واگذاری چک به بانک" & Trim(Form_Kh_Nagd.t1.Text) & " - " & Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString())
                    End If
                    If (Trim(Form_Kh_Nagd.t6.Text) <> "") Then
                        str = str & " - " & Trim(Form_Kh_Nagd.t6.Text)
                    End If
                    ' A cell 43 value of 'hogogi' posts a pair of lines on two pish_farz accounts
                    ' looked up by name; under Option Compare Text the match ignores case. Each
                    ' insert of the pair is skipped on its own when its pish_farz entry is
                    ' missing, so the pair can end up with one line.
                    If (Form_Kh_Nagd.DataGridView1.Rows(i).Cells(43).Value.ToString.Trim = "hogogi") Then

                        Dim tbhas As New DataTable
                        ' pish_farz is searched by a fixed account name plus the scope, and only
                        ' the first row's five code columns are used. The name condition passes
                        ' through ClsFunction.toPersianSQL before it is spliced into the SQL text.
                        tbhas = QueryTable("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali=@salmali  and " & ClsFunction.toPersianSQL("name_h=N'طرف اسناد حقوقی' ") & "      and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
                        If (tbhas.Rows.Count > 0) Then

                            ' The first line of the pair carries the cell 1 amount in mab_bad and
                            ' 0 in mab_bas. code_mh, code_goroh and code_zirgoroh are all 0, so
                            ' code_h and code_h_m are the same code, built by
                            ' Form_tarif_hasab.code_hasab from the five pish_farz parts.
                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = ClsFunction.setcon
                            cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            cmd1.Parameters.AddWithValue("@salmali", id_salmali)
                            cmd1.Parameters.AddWithValue("@code_s", snd)
                            cmd1.Parameters.AddWithValue("@r", snd_de)
                            cmd1.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))))
                            cmd1.Parameters.AddWithValue("@code_g", Val(tbhas.Rows(0).Item(0).ToString))
                            cmd1.Parameters.AddWithValue("@code_k", Val(tbhas.Rows(0).Item(1).ToString))
                            cmd1.Parameters.AddWithValue("@code_m", Val(tbhas.Rows(0).Item(2).ToString))
                            cmd1.Parameters.AddWithValue("@code_t", Val(tbhas.Rows(0).Item(3).ToString))
                            cmd1.Parameters.AddWithValue("@code_mh", 0)
                            cmd1.Parameters.AddWithValue("@sharh_articl", str)
                            cmd1.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                            cmd1.Parameters.AddWithValue("@mab_bas", 0)
                            cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))))
                            ' sh_fish is the trimmed cell 2 text of the row, the same text that
                            ' appears at the end of str.
                            cmd1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_a", code_a)
                            cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd1.Parameters.AddWithValue("@code_b", code_b)
                            cmd1.Parameters.AddWithValue("@code_da", code_da)
                            cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd1.Parameters.AddWithValue("@code_t2", Val(tbhas.Rows(0).Item(4).ToString))
                            cmd1.Parameters.AddWithValue("@code_goroh", 0)
                            cmd1.Parameters.AddWithValue("@code_zirgoroh", 0)
                            ' sh_atf is Val of the t1 text, so text without a leading number gives
                            ' 0. noe_atf is the same fixed literal on every line this method
                            ' writes.
                            cmd1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                            cmd1.Parameters.AddWithValue("@noe_atf", "نقد چک")
                            cmd1.ExecuteNonQuery()
                            ' The counter advances only after the insert has returned. If
                            ' ExecuteNonQuery throws, snd_de stays as it was and the exception
                            ' leaves the method.
                            snd_de = snd_de + 1

                        End If
                        ' The second line of the pair uses a different named pish_farz account. It
                        ' puts the same cell 1 amount in mab_bas, so the two lines carry equal
                        ' amounts in opposite columns.
                        tbhas = QueryTable("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali=@salmali  and " & ClsFunction.toPersianSQL("name_h=N'اسناد حقوقی' ") & "       and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
                        If (tbhas.Rows.Count > 0) Then

                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = ClsFunction.setcon
                            cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            cmd1.Parameters.AddWithValue("@salmali", id_salmali)
                            cmd1.Parameters.AddWithValue("@code_s", snd)
                            cmd1.Parameters.AddWithValue("@r", snd_de)
                            cmd1.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))))
                            cmd1.Parameters.AddWithValue("@code_g", Val(tbhas.Rows(0).Item(0).ToString))
                            cmd1.Parameters.AddWithValue("@code_k", Val(tbhas.Rows(0).Item(1).ToString))
                            cmd1.Parameters.AddWithValue("@code_m", Val(tbhas.Rows(0).Item(2).ToString))
                            cmd1.Parameters.AddWithValue("@code_t", Val(tbhas.Rows(0).Item(3).ToString))
                            ' code_mh takes cell 12 when it is positive and falls back to cell 10
                            ' otherwise. Cell 10 may itself be 0, which gives code_mh 0.
                            If (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString()) > 0) Then
                                cmd1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString()))
                            Else
                                cmd1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString()))
                            End If
                            cmd1.Parameters.AddWithValue("@sharh_articl", str)
                            cmd1.Parameters.AddWithValue("@mab_bad", 0)
                            cmd1.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                            ' code_h_m appends a sub-code to the base account code and prefers
                            ' cell 10 over cell 12, the reverse of code_mh's order above. For
                            ' example, base code '1103', cell 10 = 5 and cell 12 = 7 give code_mh
                            ' 7 but code_h_m '11035'. With both cells at 0, code_h_m is the base
                            ' code alone.
                            If (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString()) > 0) Then
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))).ToString.Trim & Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString()))
                            ElseIf (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString()) > 0) Then
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))).ToString.Trim & Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString()))
                            Else
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))))
                            End If
                            cmd1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_a", code_a)
                            cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd1.Parameters.AddWithValue("@code_b", code_b)
                            cmd1.Parameters.AddWithValue("@code_da", code_da)
                            cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd1.Parameters.AddWithValue("@code_t2", Val(tbhas.Rows(0).Item(4).ToString))
                            ' code_goroh and code_zirgoroh come from cells 25 and 26 when cell 12
                            ' is positive, otherwise from cells 18 and 19. This follows the same
                            ' test that chose code_mh.
                            If (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString()) > 0) Then
                                cmd1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(25).Value.ToString()))
                                cmd1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(26).Value.ToString()))
                            Else
                                cmd1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(18).Value.ToString()))
                                cmd1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(19).Value.ToString()))
                            End If
                            cmd1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                            cmd1.Parameters.AddWithValue("@noe_atf", "نقد چک")
                            cmd1.ExecuteNonQuery()
                            snd_de = snd_de + 1

                        End If

                    End If

                    ' 'bargashti' is tested with a separate If rather than ElseIf, but a cell
                    ' holds one value, so at most one of the two pairs is posted for a row. This
                    ' pair mirrors the 'hogogi' one with two other named pish_farz accounts.
                    If (Form_Kh_Nagd.DataGridView1.Rows(i).Cells(43).Value.ToString.Trim = "bargashti") Then

                        Dim tbhas As New DataTable
                        ' First line of the pair: the counterpart account from pish_farz receives
                        ' the cell 1 amount in mab_bad, with zero sub-code and groups.
                        tbhas = QueryTable("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali=@salmali  and " & ClsFunction.toPersianSQL("name_h=N'طرف اسناد دریافتنی برگشتی' ") & "      and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
                        If (tbhas.Rows.Count > 0) Then

                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = ClsFunction.setcon
                            cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            cmd1.Parameters.AddWithValue("@salmali", id_salmali)
                            cmd1.Parameters.AddWithValue("@code_s", snd)
                            cmd1.Parameters.AddWithValue("@r", snd_de)
                            cmd1.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))))
                            cmd1.Parameters.AddWithValue("@code_g", Val(tbhas.Rows(0).Item(0).ToString))
                            cmd1.Parameters.AddWithValue("@code_k", Val(tbhas.Rows(0).Item(1).ToString))
                            cmd1.Parameters.AddWithValue("@code_m", Val(tbhas.Rows(0).Item(2).ToString))
                            cmd1.Parameters.AddWithValue("@code_t", Val(tbhas.Rows(0).Item(3).ToString))
                            cmd1.Parameters.AddWithValue("@code_mh", 0)
                            cmd1.Parameters.AddWithValue("@sharh_articl", str)
                            cmd1.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                            cmd1.Parameters.AddWithValue("@mab_bas", 0)
                            cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))))
                            cmd1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_a", code_a)
                            cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd1.Parameters.AddWithValue("@code_b", code_b)
                            cmd1.Parameters.AddWithValue("@code_da", code_da)
                            cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd1.Parameters.AddWithValue("@code_t2", Val(tbhas.Rows(0).Item(4).ToString))
                            cmd1.Parameters.AddWithValue("@code_goroh", 0)
                            cmd1.Parameters.AddWithValue("@code_zirgoroh", 0)
                            cmd1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                            cmd1.Parameters.AddWithValue("@noe_atf", "نقد چک")
                            cmd1.ExecuteNonQuery()
                            snd_de = snd_de + 1

                        End If
                        ' Second line of the pair: this account receives the amount in mab_bas.
                        ' Unlike the 'hogogi' pair, both code_mh and code_h_m below prefer cell 10
                        ' and then cell 12.
                        tbhas = QueryTable("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali=@salmali  and " & ClsFunction.toPersianSQL("name_h=N'اسناد دریافتنی برگشتی' ") & "       and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
                        If (tbhas.Rows.Count > 0) Then

                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = ClsFunction.setcon
                            cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            cmd1.Parameters.AddWithValue("@salmali", id_salmali)
                            cmd1.Parameters.AddWithValue("@code_s", snd)
                            cmd1.Parameters.AddWithValue("@r", snd_de)
                            cmd1.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))))
                            cmd1.Parameters.AddWithValue("@code_g", Val(tbhas.Rows(0).Item(0).ToString))
                            cmd1.Parameters.AddWithValue("@code_k", Val(tbhas.Rows(0).Item(1).ToString))
                            cmd1.Parameters.AddWithValue("@code_m", Val(tbhas.Rows(0).Item(2).ToString))
                            cmd1.Parameters.AddWithValue("@code_t", Val(tbhas.Rows(0).Item(3).ToString))
                            ' For example, cell 10 = 0 and cell 12 = 7 give code_mh 7, while cell
                            ' 10 = 5 gives 5 whatever cell 12 holds.
                            If (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString()) > 0) Then
                                cmd1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString()))
                            Else
                                cmd1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString()))
                            End If
                            cmd1.Parameters.AddWithValue("@sharh_articl", str)
                            cmd1.Parameters.AddWithValue("@mab_bad", 0)
                            cmd1.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                            If (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString()) > 0) Then
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))).ToString.Trim & Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString()))
                            ElseIf (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString()) > 0) Then
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))).ToString.Trim & Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString()))
                            Else
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbhas.Rows(0).Item(0).ToString), Val(tbhas.Rows(0).Item(1).ToString), Val(tbhas.Rows(0).Item(2).ToString), Val(tbhas.Rows(0).Item(3).ToString), Val(tbhas.Rows(0).Item(4).ToString))))
                            End If
                            cmd1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_a", code_a)
                            cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd1.Parameters.AddWithValue("@code_b", code_b)
                            cmd1.Parameters.AddWithValue("@code_da", code_da)
                            cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd1.Parameters.AddWithValue("@code_t2", Val(tbhas.Rows(0).Item(4).ToString))
                            ' The groups come from cells 18 and 19 when cell 18 is positive,
                            ' otherwise from cells 25 and 26. The test is on cell 18 itself, not
                            ' on cell 10, which chose code_mh.
                            If (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(18).Value.ToString()) > 0) Then
                                cmd1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(18).Value.ToString()))
                                cmd1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(19).Value.ToString()))
                            Else
                                cmd1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(25).Value.ToString()))
                                cmd1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(26).Value.ToString()))
                            End If
                            cmd1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                            cmd1.Parameters.AddWithValue("@noe_atf", "نقد چک")
                            cmd1.ExecuteNonQuery()
                            snd_de = snd_de + 1

                        End If

                    End If

                    ' nagde mode posts, in order, the bank lines, the income lines, the pair built
                    ' from the row's own account cells and, when NoeMali is 4, a single pish_farz
                    ' line. These come on top of any pair already posted for cell 43.
                    If (Form_Kh_Nagd.nagde) Then


                        Dim tbbank As New DataTable
                        ' Bank amounts are read from nagde_vagozari_bank_show for this row's id_r
                        ' (cell 45) and id (cell 27) with noe_form '1'. They are summed per
                        ' five-part bank account and joined to code_hasab on those parts and the
                        ' scope to get code_h. Because the join is outer, a bank account missing
                        ' from code_hasab still yields a group, and its code_h becomes an empty
                        ' string through ToString. For example, checks of 100, 200 and 300 on one
                        ' bank account become a single group with mablag_chek 600.
                        tbbank = QueryTable("SELECT        nagde_vagozari_bank_show.code_g_bankr, nagde_vagozari_bank_show.code_k_bankr, nagde_vagozari_bank_show.code_m_bankr,  nagde_vagozari_bank_show.code_t_bankr, nagde_vagozari_bank_show.code_t2_bankr,SUM(nagde_vagozari_bank_show.mablag_chek) as mablag_chek, code_hasab.code_h,    code_hasab.name_m  FROM            nagde_vagozari_bank_show LEFT OUTER JOIN  code_hasab ON nagde_vagozari_bank_show.salmali = code_hasab.salmali AND  nagde_vagozari_bank_show.code_g_bankr = code_hasab.code_g And nagde_vagozari_bank_show.code_k_bankr = code_hasab.code_k And   nagde_vagozari_bank_show.code_m_bankr = code_hasab.code_m And nagde_vagozari_bank_show.code_t_bankr = code_hasab.code_t And    nagde_vagozari_bank_show.code_t2_bankr = code_hasab.code_t2  AND nagde_vagozari_bank_show.code_a = code_hasab.code_a AND nagde_vagozari_bank_show.code_sh = code_hasab.code_sh AND  nagde_vagozari_bank_show.code_b = code_hasab.code_b AND nagde_vagozari_bank_show.code_da = code_hasab.code_da AND nagde_vagozari_bank_show.code_dy = code_hasab.code_dy  where nagde_vagozari_bank_show.salmali=@salmali and nagde_vagozari_bank_show.id_r=@id_r  and nagde_vagozari_bank_show.id=@id and  nagde_vagozari_bank_show.noe_form='1'   and nagde_vagozari_bank_show.code_a=@code_a   and nagde_vagozari_bank_show.code_sh=@code_sh  and nagde_vagozari_bank_show.code_b=@code_b  and nagde_vagozari_bank_show.code_da=@code_da  and nagde_vagozari_bank_show.code_dy=@code_dy   GROUP BY nagde_vagozari_bank_show.code_g_bankr, nagde_vagozari_bank_show.code_k_bankr, nagde_vagozari_bank_show.code_m_bankr,  nagde_vagozari_bank_show.code_t_bankr, nagde_vagozari_bank_show.code_t2_bankr, code_hasab.code_h, code_hasab.name_m  ", "@id_r", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(45).Value.ToString()), "@id", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(27).Value.ToString()))
                        If (tbbank.Rows.Count > 0) Then
                            ' Each bank group gets its own mab_bad line, so a row whose checks
                            ' span two bank accounts posts two lines here and snd_de advances by
                            ' two.
                            For X = 0 To tbbank.Rows.Count - 1

                                Dim cmd_j As New SqlCommand
                                cmd_j.Connection = ClsFunction.setcon
                                cmd_j.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                cmd_j.Parameters.AddWithValue("@salmali", id_salmali)
                                cmd_j.Parameters.AddWithValue("@code_s", snd)
                                cmd_j.Parameters.AddWithValue("@r", snd_de)
                                cmd_j.Parameters.AddWithValue("@code_h", Trim(tbbank.Rows(X).Item("code_h").ToString))
                                cmd_j.Parameters.AddWithValue("@code_g", Val(tbbank.Rows(X).Item("code_g_bankr").ToString))
                                cmd_j.Parameters.AddWithValue("@code_k", Val(tbbank.Rows(X).Item("code_k_bankr").ToString))
                                cmd_j.Parameters.AddWithValue("@code_m", Val(tbbank.Rows(X).Item("code_m_bankr").ToString))
                                cmd_j.Parameters.AddWithValue("@code_t", Val(tbbank.Rows(X).Item("code_t_bankr").ToString))
                                cmd_j.Parameters.AddWithValue("@code_mh", 0)
                                cmd_j.Parameters.AddWithValue("@sharh_articl", str)
                                ' mab_bad is the group's summed mablag_chek, not the cell 1 amount
                                ' of the grid row.
                                cmd_j.Parameters.AddWithValue("@mab_bad", Val(tbbank.Rows(X).Item("mablag_chek").ToString))
                                cmd_j.Parameters.AddWithValue("@mab_bas", 0)
                                ' code_h_m for the bank lines is taken from the trimmed t4 text,
                                ' not from the looked-up code_h.
                                cmd_j.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.t4.Text))
                                cmd_j.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmd_j.Parameters.AddWithValue("@code_a", code_a)
                                cmd_j.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd_j.Parameters.AddWithValue("@code_b", code_b)
                                cmd_j.Parameters.AddWithValue("@code_da", code_da)
                                cmd_j.Parameters.AddWithValue("@code_dy", code_dy)
                                cmd_j.Parameters.AddWithValue("@code_t2", Val(tbbank.Rows(X).Item("code_t2_bankr").ToString))
                                cmd_j.Parameters.AddWithValue("@code_goroh", 0)
                                cmd_j.Parameters.AddWithValue("@code_zirgoroh", 0)
                                cmd_j.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                                cmd_j.Parameters.AddWithValue("@noe_atf", "نقد چک")
                                cmd_j.ExecuteNonQuery()
                                snd_de = snd_de + 1

                            Next
                        End If


                        Dim tbhas As New DataTable
                        Dim tbhasdrmd As New DataTable
                        ' Income lines come from the daryaft_daramad rows for the same id (cell
                        ' 27, passed through Val) whose code_g_daramad is above 0. The whole block
                        ' is skipped when NoeMali is 4.
                        tbhasdrmd = QueryTable("SELECT        code_g_daramad,code_k_daramad,code_m_daramad,code_t_daramad,code_t2_daramad,mablag_chek,code_gv_daramad,code_zv_daramad,id  FROM  daryaft_daramad   where code_g_daramad>0 and  salmali=@salmali and id=@id  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", "@id", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(27).Value.ToString()))
                        If (tbhasdrmd.Rows.Count > 0 And set_narmafzar.NoeMali <> 4) Then
                            ' Each income row gets its own mab_bas line, with that row's
                            ' mablag_chek (column 5) as the amount.
                            For X1 = 0 To tbhasdrmd.Rows.Count - 1

                                Dim code_g As Integer
                                Dim code_k As Integer
                                Dim code_m As Integer
                                Dim code_t As Integer
                                Dim code_t2 As Integer
                                code_g = Val(tbhasdrmd.Rows(X1).Item(0).ToString)
                                code_k = Val(tbhasdrmd.Rows(X1).Item(1).ToString)
                                code_m = Val(tbhasdrmd.Rows(X1).Item(2).ToString)
                                code_t = Val(tbhasdrmd.Rows(X1).Item(3).ToString)
                                code_t2 = Val(tbhasdrmd.Rows(X1).Item(4).ToString)
                                ' The code_h lookup is keyed by the five account parts, salmali
                                ' and the scope columns. Row 0 of the result supplies code_h.
                                ' Without a row, code_h is built by Form_tarif_hasab.code_hasab.
                                tbhas = QueryTable("select code_h from  code_hasab where code_g=@g and code_k=@k and code_m=@m and code_t=@t and  code_t2=@t2 and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", "@g", code_g, "@k", code_k, "@m", code_m, "@t", code_t, "@t2", code_t2)
                                Dim code_hd As String
                                If tbhas.Rows.Count > 0 Then
                                    code_hd = Trim(tbhas.Rows(0).Item(0).ToString)
                                Else
                                    code_hd = Trim(Form_tarif_hasab.code_hasab(code_g, code_k, code_m, code_t, code_t2))
                                End If

                                Dim cmddr As New SqlCommand
                                cmddr.Connection = ClsFunction.setcon
                                cmddr.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                cmddr.Parameters.AddWithValue("@salmali", id_salmali)
                                cmddr.Parameters.AddWithValue("@code_s", snd)
                                cmddr.Parameters.AddWithValue("@r", snd_de)
                                cmddr.Parameters.AddWithValue("@code_h", code_hd)
                                cmddr.Parameters.AddWithValue("@code_g", Val(tbhasdrmd.Rows(X1).Item(0).ToString))
                                cmddr.Parameters.AddWithValue("@code_k", Val(tbhasdrmd.Rows(X1).Item(1).ToString))
                                cmddr.Parameters.AddWithValue("@code_m", Val(tbhasdrmd.Rows(X1).Item(2).ToString))
                                cmddr.Parameters.AddWithValue("@code_t", Val(tbhasdrmd.Rows(X1).Item(3).ToString))
                                ' A zero code_gv_daramad means no sub-code: code_mh is 0 and
                                ' code_h_m is code_hd alone. Otherwise the trimmed texts of
                                ' code_gv_daramad and code_zv_daramad are joined. For example, 12
                                ' and 3 give '123' for code_mh, and code_hd followed by '123' for
                                ' code_h_m.
                                If Val(tbhasdrmd.Rows(X1).Item("code_gv_daramad").ToString) = 0 Then
                                    cmddr.Parameters.AddWithValue("@code_mh", 0)
                                Else
                                    cmddr.Parameters.AddWithValue("@code_mh", Trim(tbhasdrmd.Rows(X1).Item("code_gv_daramad").ToString) & Trim(tbhasdrmd.Rows(X1).Item("code_zv_daramad").ToString))
                                End If
                                cmddr.Parameters.AddWithValue("@sharh_articl", str)
                                cmddr.Parameters.AddWithValue("@mab_bad", 0)
                                cmddr.Parameters.AddWithValue("@mab_bas", Val(tbhasdrmd.Rows(X1).Item(5).ToString))
                                If Val(tbhasdrmd.Rows(X1).Item("code_gv_daramad").ToString) = 0 Then
                                    cmddr.Parameters.AddWithValue("@code_h_m", code_hd)
                                Else
                                    cmddr.Parameters.AddWithValue("@code_h_m", code_hd & Trim(tbhasdrmd.Rows(X1).Item("code_gv_daramad").ToString) & Trim(tbhasdrmd.Rows(X1).Item("code_zv_daramad").ToString))
                                End If
                                cmddr.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmddr.Parameters.AddWithValue("@code_a", code_a)
                                cmddr.Parameters.AddWithValue("@code_sh", code_sh)
                                cmddr.Parameters.AddWithValue("@code_b", code_b)
                                cmddr.Parameters.AddWithValue("@code_da", code_da)
                                cmddr.Parameters.AddWithValue("@code_dy", code_dy)
                                cmddr.Parameters.AddWithValue("@code_t2", Val(tbhasdrmd.Rows(X1).Item(4).ToString))
                                ' The group fields receive code_gv_daramad and code_zv_daramad as
                                ' numbers, even when code_mh above was set to 0.
                                cmddr.Parameters.AddWithValue("@code_goroh", Val(tbhasdrmd.Rows(X1).Item("code_gv_daramad").ToString))
                                cmddr.Parameters.AddWithValue("@code_zirgoroh", Val(tbhasdrmd.Rows(X1).Item("code_zv_daramad").ToString))
                                cmddr.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                                cmddr.Parameters.AddWithValue("@noe_atf", "نقد چک")
                                cmddr.ExecuteNonQuery()
                                snd_de = snd_de + 1

                            Next
                        End If


                        ' The row's own account pair is posted only when NoeMali is not 4, cell 13
                        ' is positive and cell 43 is neither 'bargashti' nor 'hogogi'. Rows
                        ' already handled by a cell 43 pair therefore get no second pair in nagde
                        ' mode. And evaluates every operand, so all three cells are read each
                        ' time.
                        If (set_narmafzar.NoeMali <> 4 And Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(13).Value.ToString) > 0 And Form_Kh_Nagd.DataGridView1.Rows(i).Cells(43).Value.ToString.Trim <> "bargashti" And Form_Kh_Nagd.DataGridView1.Rows(i).Cells(43).Value.ToString.Trim <> "hogogi") Then

                            ' The mab_bad line of the pair uses the account in cells 9 and 13 to
                            ' 17, with sub-code cell 10 and groups from cells 18 and 19.
                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = ClsFunction.setcon
                            cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            cmd1.Parameters.AddWithValue("@salmali", id_salmali)
                            cmd1.Parameters.AddWithValue("@code_s", snd)
                            cmd1.Parameters.AddWithValue("@r", snd_de)
                            cmd1.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(9).Value.ToString()))
                            cmd1.Parameters.AddWithValue("@code_g", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(13).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_k", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(14).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_m", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(15).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_t", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(16).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString))
                            cmd1.Parameters.AddWithValue("@sharh_articl", str)
                            cmd1.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString))
                            cmd1.Parameters.AddWithValue("@mab_bas", 0)
                            ' code_h_m is cell 9 followed by cell 10 when cell 10 is positive; for
                            ' example, '2101' and '4' give '21014'. Otherwise it is cell 9 alone.
                            If (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString) > 0) Then
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(9).Value.ToString) & Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString))
                            Else
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(9).Value.ToString))
                            End If
                            cmd1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))

                            cmd1.Parameters.AddWithValue("@code_a", code_a)
                            cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd1.Parameters.AddWithValue("@code_b", code_b)
                            cmd1.Parameters.AddWithValue("@code_da", code_da)
                            cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd1.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(17).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(18).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(19).Value.ToString))
                            cmd1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                            cmd1.Parameters.AddWithValue("@noe_atf", "نقد چک")
                            cmd1.ExecuteNonQuery()
                            snd_de = snd_de + 1


                            ' The matching mab_bas line uses the other account in cells 11 and 20
                            ' to 24, with sub-code cell 12 and groups from cells 25 and 26. It
                            ' carries the same cell 1 amount, so the pair balances.
                            Dim cmd2 As New SqlCommand
                            cmd2.Connection = ClsFunction.setcon
                            cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            cmd2.Parameters.AddWithValue("@salmali", id_salmali)
                            cmd2.Parameters.AddWithValue("@code_s", snd)
                            cmd2.Parameters.AddWithValue("@r", snd_de)
                            cmd2.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(11).Value.ToString()))
                            cmd2.Parameters.AddWithValue("@code_g", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(20).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_k", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(21).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_m", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(22).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_t", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(23).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString()))
                            cmd2.Parameters.AddWithValue("@sharh_articl", str)
                            cmd2.Parameters.AddWithValue("@mab_bad", 0)
                            cmd2.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString))
                            If (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString) > 0) Then
                                cmd2.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(11).Value.ToString) & Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString))
                            Else
                                cmd2.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(11).Value.ToString))
                            End If
                            cmd2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))

                            cmd2.Parameters.AddWithValue("@code_a", code_a)
                            cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd2.Parameters.AddWithValue("@code_b", code_b)
                            cmd2.Parameters.AddWithValue("@code_da", code_da)
                            cmd2.Parameters.AddWithValue("@code_dy", code_dy)

                            cmd2.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(24).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(25).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(26).Value.ToString))
                            cmd2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                            cmd2.Parameters.AddWithValue("@noe_atf", "نقد چک")
                            cmd2.ExecuteNonQuery()
                            snd_de = snd_de + 1

                        End If

                        ' With NoeMali 4, neither the income lines nor the row's own pair were
                        ' posted. Instead a single mab_bas line goes to a pish_farz account found
                        ' by name, with zero sub-code and groups, and nothing is posted when that
                        ' entry is missing.
                        If set_narmafzar.NoeMali = 4 Then
                            Dim tbhasreal As New DataTable
                            tbhasreal = QueryTable("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali=@salmali  and " & ClsFunction.toPersianSQL("name_h=N'اسناد دریافتنی نزد صندوق' ") & "      and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
                            If (tbhasreal.Rows.Count > 0) Then

                                Dim cmd1 As New SqlCommand
                                cmd1.Connection = ClsFunction.setcon
                                cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                cmd1.Parameters.AddWithValue("@salmali", id_salmali)
                                cmd1.Parameters.AddWithValue("@code_s", snd)
                                cmd1.Parameters.AddWithValue("@r", snd_de)
                                cmd1.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(tbhasreal.Rows(0).Item(0).ToString), Val(tbhasreal.Rows(0).Item(1).ToString), Val(tbhasreal.Rows(0).Item(2).ToString), Val(tbhasreal.Rows(0).Item(3).ToString), Val(tbhasreal.Rows(0).Item(4).ToString))))
                                cmd1.Parameters.AddWithValue("@code_g", Val(tbhasreal.Rows(0).Item(0).ToString))
                                cmd1.Parameters.AddWithValue("@code_k", Val(tbhasreal.Rows(0).Item(1).ToString))
                                cmd1.Parameters.AddWithValue("@code_m", Val(tbhasreal.Rows(0).Item(2).ToString))
                                cmd1.Parameters.AddWithValue("@code_t", Val(tbhasreal.Rows(0).Item(3).ToString))
                                cmd1.Parameters.AddWithValue("@code_mh", 0)
                                cmd1.Parameters.AddWithValue("@sharh_articl", str)
                                cmd1.Parameters.AddWithValue("@mab_bad", 0)
                                cmd1.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbhasreal.Rows(0).Item(0).ToString), Val(tbhasreal.Rows(0).Item(1).ToString), Val(tbhasreal.Rows(0).Item(2).ToString), Val(tbhasreal.Rows(0).Item(3).ToString), Val(tbhasreal.Rows(0).Item(4).ToString))))
                                cmd1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmd1.Parameters.AddWithValue("@code_a", code_a)
                                cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd1.Parameters.AddWithValue("@code_b", code_b)
                                cmd1.Parameters.AddWithValue("@code_da", code_da)
                                cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                                cmd1.Parameters.AddWithValue("@code_t2", Val(tbhasreal.Rows(0).Item(4).ToString))
                                cmd1.Parameters.AddWithValue("@code_goroh", 0)
                                cmd1.Parameters.AddWithValue("@code_zirgoroh", 0)
                                cmd1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                                cmd1.Parameters.AddWithValue("@noe_atf", "نقد چک")
                                cmd1.ExecuteNonQuery()
                                snd_de = snd_de + 1

                            End If
                        End If
                    End If

                    ' Non-nagde mode. A row with a positive cell 13 posts the mab_bad line on its
                    ' own account (cells 9 and 13 to 19) and, unless NoeMali is 4, the mab_bas
                    ' line on the other account (cells 11 and 20 to 26). This test does not look
                    ' at cell 43, so a 'hogogi' or 'bargashti' row can get both its cell 43 pair
                    ' and these lines.
                    If (Not Form_Kh_Nagd.nagde) Then
                        If Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(13).Value.ToString) > 0 Then

                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = ClsFunction.setcon
                            cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                            cmd1.Parameters.AddWithValue("@salmali", id_salmali)
                            cmd1.Parameters.AddWithValue("@code_s", snd)
                            cmd1.Parameters.AddWithValue("@r", snd_de)
                            cmd1.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(9).Value.ToString()))
                            cmd1.Parameters.AddWithValue("@code_g", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(13).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_k", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(14).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_m", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(15).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_t", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(16).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString))
                            cmd1.Parameters.AddWithValue("@sharh_articl", str)
                            cmd1.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                            cmd1.Parameters.AddWithValue("@mab_bas", 0)
                            If (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString) > 0) Then
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(9).Value.ToString) & Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(10).Value.ToString))
                            Else
                                cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(9).Value.ToString))
                            End If

                            cmd1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_a", code_a)
                            cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd1.Parameters.AddWithValue("@code_b", code_b)
                            cmd1.Parameters.AddWithValue("@code_da", code_da)
                            cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                            cmd1.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(17).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(18).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(19).Value.ToString))
                            cmd1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                            cmd1.Parameters.AddWithValue("@noe_atf", "نقد چک")
                            ' The catch rethrows with a bare Throw, which keeps the original stack
                            ' trace. The increment that follows runs only when the insert
                            ' succeeded.
                            Try
                                cmd1.ExecuteNonQuery()
                            Catch ex As Exception
                                Throw
                            End Try

                            snd_de = snd_de + 1

                            ' With NoeMali 4, only the mab_bad line of this pair is posted.
                            If set_narmafzar.NoeMali <> 4 Then

                                Dim cmd2 As New SqlCommand
                                cmd2.Connection = ClsFunction.setcon
                                cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                cmd2.Parameters.AddWithValue("@salmali", id_salmali)
                                cmd2.Parameters.AddWithValue("@code_s", snd)
                                cmd2.Parameters.AddWithValue("@r", snd_de)
                                cmd2.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(11).Value.ToString()))
                                cmd2.Parameters.AddWithValue("@code_g", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(20).Value.ToString))
                                cmd2.Parameters.AddWithValue("@code_k", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(21).Value.ToString))
                                cmd2.Parameters.AddWithValue("@code_m", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(22).Value.ToString))
                                cmd2.Parameters.AddWithValue("@code_t", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(23).Value.ToString))
                                cmd2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString))
                                cmd2.Parameters.AddWithValue("@sharh_articl", str)
                                cmd2.Parameters.AddWithValue("@mab_bad", 0)
                                cmd2.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                                If (Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString) > 0) Then
                                    cmd2.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(11).Value.ToString) & Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(12).Value.ToString))
                                Else
                                    cmd2.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(11).Value.ToString))
                                End If
                                cmd2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))


                                cmd2.Parameters.AddWithValue("@code_a", code_a)
                                cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd2.Parameters.AddWithValue("@code_b", code_b)
                                cmd2.Parameters.AddWithValue("@code_da", code_da)
                                cmd2.Parameters.AddWithValue("@code_dy", code_dy)

                                cmd2.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(24).Value.ToString))
                                cmd2.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(25).Value.ToString))
                                cmd2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(26).Value.ToString))
                                cmd2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                                cmd2.Parameters.AddWithValue("@noe_atf", "نقد چک")
                                cmd2.ExecuteNonQuery()
                                snd_de = snd_de + 1
                            End If

                        End If
                        ' The daryaft2 accounts are used only for rows whose cell 43 is neither
                        ' 'bargashti' nor 'hogogi', whatever cell 13 holds.
                        If (Form_Kh_Nagd.DataGridView1.Rows(i).Cells(43).Value.ToString.Trim <> "bargashti" And Form_Kh_Nagd.DataGridView1.Rows(i).Cells(43).Value.ToString.Trim <> "hogogi") Then
                            Dim tbIDHASAB As New DataTable
                            ' The id is cell 27 run through Val and bound as text, so '0042' is
                            ' sent as '42'. Columns 0 to 6 describe the mab_bad account with its
                            ' gv and zv parts; columns 7 to 13 describe the mab_bas account.
                            tbIDHASAB = QueryTable("SELECT     code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a,code_gv_t_a,code_zv_t_a, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a,code_gv_h_a,code_zv_h_a  FROM daryaft2 where id=@id  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and noe<2  ", "@id", CStr(Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(27).Value.ToString())))
                            ' When daryaft2 has no scoped row with noe below 2, the accounts come
                            ' from pish_farz entries r '3' and '4', ordered by r. Rows(0) (r 3)
                            ' fills the credit side and Rows(1) (r 4) fills the debit side;
                            ' without both entries nothing is posted for this pair. code_t and
                            ' code_t2 are forced to '0', while gv/zv are still read from daryaft2
                            ' by id alone. If no daryaft2 row has this id at all, nothing is
                            ' posted for this pair.
                            If tbIDHASAB.Rows.Count < 1 Then
                                Dim tbhasbare As New DataTable
                                tbhasbare = QueryTable("select code_g,code_k,code_m,code_t,code_t2 from  pish_farz   where  (r='3' or r='4') and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by r   ")
                                If tbhasbare.Rows.Count > 1 Then
                                    ' The scalar parameters are selected as constants next to
                                    ' daryaft2's gv and zv columns. The result therefore has the
                                    ' same 14-column layout as the scoped query, and the inserts
                                    ' below need no branch. @g_t, @k_t and @m_t feed columns 0 to
                                    ' 2 (the mab_bad account); @g_h, @k_h and @m_h feed columns 7
                                    ' to 9 (the mab_bas account).
                                    tbIDHASAB = QueryTable("SELECT     @g_t as code_g_t_a,@k_t as  code_k_t_a,@m_t as  code_m_t_a, '0' as code_t_t_a,'0' as  code_t2_t_a,code_gv_t_a,code_zv_t_a,@g_h as  code_g_h_a, @k_h as code_k_h_a,@m_h as code_m_h_a, '0' as code_t_h_a,'0' as  code_t2_h_a,code_gv_h_a,code_zv_h_a  FROM daryaft2 where id=@id  ", "@g_t", tbhasbare.Rows(1).Item(0).ToString.Trim, "@k_t", tbhasbare.Rows(1).Item(1).ToString.Trim, "@m_t", tbhasbare.Rows(1).Item(2).ToString.Trim, "@g_h", tbhasbare.Rows(0).Item(0).ToString.Trim, "@k_h", tbhasbare.Rows(0).Item(1).ToString.Trim, "@m_h", tbhasbare.Rows(0).Item(2).ToString.Trim, "@id", CStr(Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(27).Value.ToString())))
                                End If
                            End If
                            ' The inserts below read only Rows(0); any further matching daryaft2
                            ' rows are not posted.
                            If tbIDHASAB.Rows.Count > 0 Then
                                ' With NoeMali 4 the mab_bad line is skipped but the mab_bas line
                                ' below is still posted, so that case writes a single line per row
                                ' here.
                                If (Not set_narmafzar.NoeMali = 4) Then
                                    Dim cmd1 As New SqlCommand
                                    cmd1.Connection = ClsFunction.setcon
                                    cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                    cmd1.Parameters.AddWithValue("@salmali", id_salmali)
                                    cmd1.Parameters.AddWithValue("@code_s", snd)
                                    cmd1.Parameters.AddWithValue("@r", snd_de)
                                    ' code_h is built from the five parts by
                                    ' Form_tarif_hasab.code_hasab rather than looked up in
                                    ' code_hasab.
                                    cmd1.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(tbIDHASAB.Rows(0).Item(0).ToString), Val(tbIDHASAB.Rows(0).Item(1).ToString), Val(tbIDHASAB.Rows(0).Item(2).ToString), Val(tbIDHASAB.Rows(0).Item(3).ToString), Val(tbIDHASAB.Rows(0).Item(4).ToString))))
                                    cmd1.Parameters.AddWithValue("@code_g", Val(tbIDHASAB.Rows(0).Item(0).ToString))
                                    cmd1.Parameters.AddWithValue("@code_k", Val(tbIDHASAB.Rows(0).Item(1).ToString))
                                    cmd1.Parameters.AddWithValue("@code_m", Val(tbIDHASAB.Rows(0).Item(2).ToString))
                                    cmd1.Parameters.AddWithValue("@code_t", Val(tbIDHASAB.Rows(0).Item(3).ToString))
                                    ' Columns 5 and 6 are joined as text before Val, so gv 12 and
                                    ' zv 3 give code_mh 123. Two empty values give 0, which also
                                    ' selects the plain code_h_m below.
                                    cmd1.Parameters.AddWithValue("@code_mh", Val(tbIDHASAB.Rows(0).Item(5).ToString + tbIDHASAB.Rows(0).Item(6).ToString))
                                    cmd1.Parameters.AddWithValue("@sharh_articl", str)
                                    cmd1.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                                    cmd1.Parameters.AddWithValue("@mab_bas", 0)
                                    If (Val(tbIDHASAB.Rows(0).Item(5).ToString + tbIDHASAB.Rows(0).Item(6).ToString) > 0) Then
                                        cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbIDHASAB.Rows(0).Item(0).ToString), Val(tbIDHASAB.Rows(0).Item(1).ToString), Val(tbIDHASAB.Rows(0).Item(2).ToString), Val(tbIDHASAB.Rows(0).Item(3).ToString), Val(tbIDHASAB.Rows(0).Item(4).ToString))) & Trim(tbIDHASAB.Rows(0).Item(5).ToString + tbIDHASAB.Rows(0).Item(6).ToString))
                                    Else
                                        cmd1.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbIDHASAB.Rows(0).Item(0).ToString), Val(tbIDHASAB.Rows(0).Item(1).ToString), Val(tbIDHASAB.Rows(0).Item(2).ToString), Val(tbIDHASAB.Rows(0).Item(3).ToString), Val(tbIDHASAB.Rows(0).Item(4).ToString))))
                                    End If
                                    cmd1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                    cmd1.Parameters.AddWithValue("@code_a", code_a)
                                    cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                                    cmd1.Parameters.AddWithValue("@code_b", code_b)
                                    cmd1.Parameters.AddWithValue("@code_da", code_da)
                                    cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                                    cmd1.Parameters.AddWithValue("@code_t2", Val(tbIDHASAB.Rows(0).Item(4).ToString))
                                    cmd1.Parameters.AddWithValue("@code_goroh", Val(tbIDHASAB.Rows(0).Item(5).ToString))
                                    cmd1.Parameters.AddWithValue("@code_zirgoroh", Val(tbIDHASAB.Rows(0).Item(6).ToString))
                                    cmd1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                                    cmd1.Parameters.AddWithValue("@noe_atf", "نقد چک")
                                    cmd1.ExecuteNonQuery()
                                    snd_de = snd_de + 1
                                End If

                                Dim cmd1h As New SqlCommand
                                cmd1h.Connection = ClsFunction.setcon
                                cmd1h.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                cmd1h.Parameters.AddWithValue("@salmali", id_salmali)
                                cmd1h.Parameters.AddWithValue("@code_s", snd)
                                cmd1h.Parameters.AddWithValue("@r", snd_de)
                                cmd1h.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(tbIDHASAB.Rows(0).Item(7).ToString), Val(tbIDHASAB.Rows(0).Item(8).ToString), Val(tbIDHASAB.Rows(0).Item(9).ToString), Val(tbIDHASAB.Rows(0).Item(10).ToString), Val(tbIDHASAB.Rows(0).Item(11).ToString))))
                                cmd1h.Parameters.AddWithValue("@code_g", Val(tbIDHASAB.Rows(0).Item(7).ToString))
                                cmd1h.Parameters.AddWithValue("@code_k", Val(tbIDHASAB.Rows(0).Item(8).ToString))
                                cmd1h.Parameters.AddWithValue("@code_m", Val(tbIDHASAB.Rows(0).Item(9).ToString))
                                cmd1h.Parameters.AddWithValue("@code_t", Val(tbIDHASAB.Rows(0).Item(10).ToString))
                                ' Here code_mh is bound as the trimmed joined text rather than a
                                ' number; for example, '12' and '3' give '123'. code_h_m gets the
                                ' same suffix only when Val of the joined text is positive.
                                cmd1h.Parameters.AddWithValue("@code_mh", Trim(tbIDHASAB.Rows(0).Item(12).ToString & tbIDHASAB.Rows(0).Item(13).ToString))
                                cmd1h.Parameters.AddWithValue("@sharh_articl", str)
                                cmd1h.Parameters.AddWithValue("@mab_bad", 0)
                                cmd1h.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(1).Value.ToString()))
                                If (Val(tbIDHASAB.Rows(0).Item(12).ToString + tbIDHASAB.Rows(0).Item(13).ToString) > 0) Then
                                    cmd1h.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbIDHASAB.Rows(0).Item(7).ToString), Val(tbIDHASAB.Rows(0).Item(8).ToString), Val(tbIDHASAB.Rows(0).Item(9).ToString), Val(tbIDHASAB.Rows(0).Item(10).ToString), Val(tbIDHASAB.Rows(0).Item(11).ToString))) & Trim(tbIDHASAB.Rows(0).Item(12).ToString + tbIDHASAB.Rows(0).Item(13).ToString))
                                Else
                                    cmd1h.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(Val(tbIDHASAB.Rows(0).Item(7).ToString), Val(tbIDHASAB.Rows(0).Item(8).ToString), Val(tbIDHASAB.Rows(0).Item(9).ToString), Val(tbIDHASAB.Rows(0).Item(10).ToString), Val(tbIDHASAB.Rows(0).Item(11).ToString))))
                                End If
                                cmd1h.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Nagd.DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmd1h.Parameters.AddWithValue("@code_a", code_a)
                                cmd1h.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd1h.Parameters.AddWithValue("@code_b", code_b)
                                cmd1h.Parameters.AddWithValue("@code_da", code_da)
                                cmd1h.Parameters.AddWithValue("@code_dy", code_dy)
                                cmd1h.Parameters.AddWithValue("@code_t2", Val(tbIDHASAB.Rows(0).Item(11).ToString))
                                cmd1h.Parameters.AddWithValue("@code_goroh", Val(tbIDHASAB.Rows(0).Item(12).ToString))
                                cmd1h.Parameters.AddWithValue("@code_zirgoroh", Val(tbIDHASAB.Rows(0).Item(13).ToString))
                                cmd1h.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Nagd.t1.Text))
                                cmd1h.Parameters.AddWithValue("@noe_atf", "نقد چک")
                                cmd1h.ExecuteNonQuery()
                                snd_de = snd_de + 1
                            End If

                        End If
                    End If

                End If
            End If
        Next

        ' After all lines are inserted, the nagde_vagozari_daryafty1 record whose code equals the
        ' trimmed t1 text is stamped with snd. This runs even when no row was checked and no line
        ' was posted, so in new-document mode it can point at a header without lines.
        Dim cmdup As New SqlCommand
        cmdup.Connection = ClsFunction.setcon
        cmdup.CommandText = " update nagde_vagozari_daryafty1 set code_s=@code_s where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        cmdup.CommandType = CommandType.Text
        AddScopeParameters(cmdup)
        cmdup.Parameters.AddWithValue("@code_s", snd)
        cmdup.Parameters.AddWithValue("@code", Trim(Form_Kh_Nagd.t1.Text))
        cmdup.ExecuteNonQuery()


        ' Form_Kh_Nagd is updated last: t3 shows the document number, c1 moves to index 1 and
        ' db_show reloads the form. Because these calls come last, the reload sees every insert
        ' just written.
        Form_Kh_Nagd.t3.Text = snd
        Form_Kh_Nagd.c1.SelectedIndex = 1
        Form_Kh_Nagd.db_show()
        ds = Nothing
        ' True is returned only here, after every insert and the final update have run without an
        ' exception.
        sabt_Form_Kh_Nagd = True
    End Function

    ''' <summary>
    ''' Adds the six scope values as parameters under fixed names, and the SQL in this file refers
    ''' to them by these names. QueryTable adds them before any caller-supplied pairs, and none of
    ''' the extra names used in this file repeats them.
    ''' </summary>
    Private Sub AddScopeParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@salmali", id_salmali)
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
    End Sub

    Private Function QueryTable(ByVal sql As String, ByVal ParamArray namesAndValues() As Object) As DataTable
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon)
        AddScopeParameters(cmd)
        ' Step 2 walks k = 0, 2, 4 and so on: k names the parameter and k + 1 supplies its value.
        ' The bound stops at Length - 2, so a trailing name without a value is ignored; with five
        ' arguments only k = 0 and k = 2 are used.
        For k As Integer = 0 To namesAndValues.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(namesAndValues(k)), namesAndValues(k + 1))
        Next
        Dim tb As New DataTable
        Dim adp As New SqlDataAdapter(cmd)
        ' Fill creates the columns from the result, so callers can read items by their position in
        ' the SELECT list or by column alias, as the bank lookup does with mablag_chek and code_h.
        adp.Fill(tb)
        Return tb
    End Function

End Class
