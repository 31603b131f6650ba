' Validates and saves a detail account under the parent whose group, ledger and subsidiary codes
' are held in code_g, code_k and code_m, within the fiscal year and organisational keys in
' set_data. sabt_tSh first runs a chain of field and database checks. On the first failure it
' shows a message, moves focus where relevant and returns without writing anything. Only after the
' user confirms does it write the account to tafsili_hasab for each qualifying year row of dtSal,
' updating the row instead when the insert fails, and then store bank details, Sagf and two
' combo-box indexes. Option Compare Text makes this file's string comparisons, such as the
' stored-versus-entered budget code test, ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.IO.StringReader
Imports System.IO.StringWriter
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes no arguments: the parent codes come from the form fields code_g, code_k and code_m,
    ''' the detail code from TextBoxX1, the name from TextBoxX2 and the budget code from TextBoxX14.
    ''' Checks run from plain field tests to database lookups, and the first failing one ends the
    ''' method, so each later check can rely on the earlier ones having passed.
    ''' </summary>
    Private Sub sabt_tSh()
        Dim sharh$ = ""
        ' Extra filter appended to several usage queries below. It is non-empty only for groups 7
        ' and 8 when NoeMali is 5, and then limits those queries to the current fiscal year id;
        ' otherwise they search every year.
        If (code_g = 7 Or code_g = 8) And set_narmafzar.NoeMali = 5 Then sharh = "   and salmali='" & set_data.id_salmali & "'  "

        ' A blank or all-space code is refused before any query runs, because every later lookup
        ' and the insert are keyed on this text.
        If Trim(TextBoxX1.Text) = "" Then
            ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' The name is required for the same reason; it is also the value the uniqueness query
        ' below searches for.
        If Trim(TextBoxX2.Text) = "" Then
            ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        End If


        ' Name uniqueness: looks for a different detail code (code_t not equal to the entered one)
        ' under the same parent, year and organisational keys that already carries this name.
        ' Excluding the entered code lets an existing account be saved again under its own name.
        ' Single quotes are doubled so that a name containing an apostrophe does not end the SQL
        ' string early.
        dtab = objDbfunctions.FunQry("SELECT code_t  from tafsili_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and " & ClsFunction.toPersianSQL(" name_t =N'" & Trim(TextBoxX2.Text).Replace("'", "''") & "' ") & " and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' The first clashing code is put into the message. For example, if code 12 already has
        ' this name, the user is told the name is registered under 12.
        If dtab.Rows.Count > 0 Then
            ShowMessage(1, "نام حساب در کد " & Trim(dtab.Rows.Item(0).Item(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        End If


        ' code_m may be 0, but code_g and code_k must be at least 1, and TextBoxX7 must also hold
        ' text before the parent counts as chosen.
        If code_g < 1 Or code_k < 1 Or code_m < 0 Or Trim(TextBoxX7.Text) = "" Then
            ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If CheckBoxX7.Checked = True Then

            Dim dta As DataTable = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'   and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Dim dtb As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Dim dtd As DataTable = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Dim dte As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            If dta.Rows.Count > 0 Or dtb.Rows.Count > 0 Or dtd.Rows.Count > 0 Or dte.Rows.Count > 0 Then
            End If

        End If

        Dim sharh2 = ""

        ' One UNION query checks whether the parent subsidiary itself (detail code '0') has a
        ' non-zero balance in boje_kol or appears in daryaft_daramad or daramad_daramad. Only
        ' whether any row comes back matters; the selected values just tell the branches apart.
        ' sharh is appended to every branch so the optional year filter applies to each of them.
        sharh2 = "select code_h from boje_kol where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='0' and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh
        sharh2 = sharh2 & " union select '1' as a from daryaft_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad='0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh
        sharh2 = sharh2 & " union select '2' as a from daramad_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad='0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh

        Dim dta2 As DataTable = objDbfunctions.FunQry(sharh2, ClsFunction.DataType.DataTable)
        ' The same test for the parent's own postings in sanad2, cheques in dasta_chek and, in
        ' dte2, sanad2 rows that name it through the code_kd/code_gd/code_md/code_td column set.
        Dim dtb2 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh, ClsFunction.DataType.DataTable)
        Dim dtd2 As DataTable = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh, ClsFunction.DataType.DataTable)
        Dim dte2 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh, ClsFunction.DataType.DataTable)
        ' A subsidiary that already has activity at its own level (detail code 0) cannot take
        ' detail accounts, so a hit in any of the four results stops the save.
        If dta2.Rows.Count > 0 Or dtb2.Rows.Count > 0 Or dtd2.Rows.Count > 0 Or dte2.Rows.Count > 0 Then
            ShowMessage(1, "کد حساب معین استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub


        End If

        ' Refuses a parent whose moein_hasab row has noe_vabaste = '1'. The message says a linked
        ' account is already defined for this subsidiary.
        dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and salmali=" & Trim(set_data.id_salmali.ToString) & "and noe_vabaste='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            ShowMessage(1, "برای حساب معین فوق حساب وابسته تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Refuses a parent whose moein_hasab row has g_fahal = 1, which the message reports as a
        ' deactivated subsidiary.
        dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and salmali=" & Trim(set_data.id_salmali.ToString) & "and g_fahal=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            ShowMessage(1, "حساب معین فوق غیر فعال شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' This check runs only while the parent has no detail accounts for this year. In that case
        ' any sanad2 row under the parent, whatever its code_t, means the subsidiary was posted to
        ' directly, so a first detail account cannot be added. Once one detail account exists, the
        ' posting check is skipped.
        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'  and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            dtab = objDbfunctions.FunQry("SELECT code_m from sanad2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh, ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                ShowMessage(1, "حساب معین فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        Dim dta1 As New DataTable
        ' Reads the parent's budget code. The pre-1396 checks below compare the entry against row
        ' 0 of this result, so they rely on the parent having a moein_hasab row for the year.
        dta1 = objDbfunctions.FunQry(" SELECT code_boje  from moein_hasab  where  salmali='" & set_data.id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'   and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' Chooses among three rule sets for the budget code. From year 1399, with NoeMali 1 (or
        ' NoeMali 0 with SystemB), only minimum lengths are checked. Otherwise the pre-1396 and
        ' from-1396 rules below apply, each gated by its own NoeMali and NoeVorod exclusions.
        If set_data.salmali >= 1399 And (set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB)) Then
            ' Minimum lengths in this branch are 6 characters for group 7 and for group 8 with
            ' code_k 1 to 3, and 5 characters for group 8 with code_k above 3. For example, a
            ' 5-character code passes for group 8 with code_k 4 but fails for code_k 2.
            If code_g = 7 And TextBoxX14.Text.Length < 6 Then
                ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If code_g = 8 And code_k < 4 Then
                If TextBoxX14.Text.Length < 6 Then
                    ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            If code_g = 8 And code_k > 3 Then
                If TextBoxX14.Text.Length < 5 Then
                    ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
        Else
            ' Pre-1396 rules. This condition already excludes NoeMali 5, so the NoeMali <> 5 tests
            ' inside always hold here.
            If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 And set_narmafzar.NoeMali <> 2 And set_narmafzar.NoeMali <> 5 And set_data.salmali < 1396 Then
                If code_g = 7 Or code_g = 8 Then
                    ' A group 7 or 8 account cannot be saved without a budget code in this branch.
                    If Trim(TextBoxX14.Text) = "" Then
                        ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If

                    'Altab
                    If set_narmafzar.NoeMali <> 5 And code_g = 7 Then
                        ' For group 7 the entry needs at least 4 characters, its first two must
                        ' equal the parent's budget code, and characters 3 to 4 must not evaluate
                        ' to 0. With parent code 12, entry 1205 passes, 1200 fails the zero test
                        ' and 1305 fails the prefix test.
                        If Len(TextBoxX14.Text) < 4 Or Trim(dta1.Rows.Item(0).Item(0).ToString) <> Mid(TextBoxX14.Text, 1, 2) Then
                            ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                        If set_narmafzar.NoeMali <> 5 And Val(Mid(TextBoxX14.Text, 3, 2)) = 0 Then
                            ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If
                    If set_narmafzar.NoeMali <> 5 And code_g = 8 And (code_k = 1 Or code_k = 2) Then
                        ' For group 8 with code_k 1 or 2 the entry needs at least 3 characters,
                        ' its first character must equal the parent's code, and characters 2 to 3
                        ' must not be 0. With parent 3, entry 305 passes and 300 fails.
                        If Len(TextBoxX14.Text) < 3 Or Trim(dta1.Rows.Item(0).Item(0).ToString) <> Mid(TextBoxX14.Text, 1, 1) Then
                            ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                        If set_narmafzar.NoeMali <> 5 And Val(Mid(TextBoxX14.Text, 2, 2)) = 0 Then
                            ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If
                    If code_g = 8 And code_k = 3 Then
                        ' And binds tighter than Or, so the prefix test (first three characters
                        ' equal to the parent's code) applies on its own. The entry also needs 6
                        ' characters, and characters 4 to 6 must be non-zero. With parent 410,
                        ' entry 410020 passes, because the prefix matches and Val of 020 is 20.
                        If set_narmafzar.NoeMali <> 5 And Len(TextBoxX14.Text) < 6 Or Trim(dta1.Rows.Item(0).Item(0).ToString) <> Mid(TextBoxX14.Text, 1, 3) Then
                            ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                        If set_narmafzar.NoeMali <> 5 And Val(Mid(TextBoxX14.Text, 4, 3)) = 0 Then
                            ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If

                    ' Budget-code uniqueness: no other detail code under the same parent and year
                    ' may already hold the entered budget code. The entered code itself is
                    ' excluded, so saving an existing account again does not clash with itself.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "' and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                End If
            End If
            ' From-1396 rules, used when the 1399 rule set did not apply. dta1 is read again for
            ' the parent's budget code, and the tests below again index its row 0.
            If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> 3 And set_narmafzar.NoeMali <> 2 And set_narmafzar.NoeMali <> -1 And set_data.salmali >= 1396 Then
                dta1 = objDbfunctions.FunQry(" SELECT code_boje  from moein_hasab  where  salmali='" & set_data.id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                'Altbot
                If code_g = 7 Then
                    ' Sets MaxLength for later typing (5 under NoeMali 5, 4 otherwise). The
                    ' validation below reads the text already present.
                    If set_narmafzar.NoeMali = 5 Then TextBoxX14.MaxLength = 5 Else TextBoxX14.MaxLength = 4
                    If Trim(TextBoxX14.Text) = "" Then
                        ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                    Dim adad3 As Double
                    ' adad3 keeps the value modulo 1000, and the check then requires it to be a
                    ' multiple of 100, so the last two digits of the entry must be zero.
                    adad3 = Val(TextBoxX14.Text) Mod 1000
                    ' Outside NoeMali 5 the entry needs at least 4 characters, zero last two
                    ' digits, the parent's first character and a value different from the
                    ' parent's. With parent 2000, entry 2300 gives 300 Mod 100 = 0, a matching
                    ' first digit and 2300 ≠ 2000, so it passes. Entry 2310 leaves 10 and fails.
                    If set_narmafzar.NoeMali <> 5 And (Len(TextBoxX14.Text) < 4 Or (adad3 Mod 100) <> 0 Or Mid(dta1.Rows.Item(0).Item(0).ToString, 1, 1) <> Mid(TextBoxX14.Text, 1, 1) Or Val(dta1.Rows.Item(0).Item(0).ToString) = Val(TextBoxX14.Text)) Then
                        ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                    ' Same uniqueness rule as in the pre-1396 branch: another detail code under
                    ' this parent and year must not hold this budget code.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                End If
                'Beytolmal
                If code_g = 8 And (code_k = 1 Or code_k = 2) Then
                    TextBoxX14.MaxLength = 5
                    If Trim(TextBoxX14.Text) = "" Then
                        ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                    Dim adad2 As Double
                    ' adad2 is everything from the third character onward. For entry 31200 it is
                    ' 200, and 200 Mod 100 = 0.
                    adad2 = Val(Mid(TextBoxX14.Text, 3))
                    ' The entry also needs 5 characters, the parent's first character, and a value
                    ' different from the parent's code. With parent 3000, entry 31200 passes and
                    ' 31250 fails the multiple-of-100 test.
                    If set_narmafzar.NoeMali <> 5 And (Len(TextBoxX14.Text) < 5 Or (adad2 Mod 100) <> 0 Or Mid(dta1.Rows.Item(0).Item(0).ToString, 1, 1) <> Mid(TextBoxX14.Text, 1, 1) Or Val(dta1.Rows.Item(0).Item(0).ToString) = Val(TextBoxX14.Text)) Then
                        ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                End If
                If code_g = 8 And code_k = 3 Then
                    TextBoxX14.MaxLength = 5
                    If Trim(TextBoxX14.Text) = "" Then
                        ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                    Dim adad As Integer
                    ' adad is an Integer, so the Double returned by Val is converted on
                    ' assignment; the value is again the text from the third character onward.
                    adad = Val(Mid(TextBoxX14.Text, 3))
                    ' The entry's first two characters must equal the parent's first and third
                    ' characters. For parent 4050 that prefix is 45, so entry 45100 passes (100 is
                    ' a multiple of 100), while 45120 and 40100 fail.
                    If set_narmafzar.NoeMali <> 5 And (Len(TextBoxX14.Text) < 5 Or (adad Mod 100) <> 0 Or (Mid(dta1.Rows.Item(0).Item(0).ToString, 1, 1) & Mid(dta1.Rows.Item(0).Item(0).ToString, 3, 1)) <> Mid(TextBoxX14.Text, 1, 2) Or Val(dta1.Rows.Item(0).Item(0).ToString) = Val(TextBoxX14.Text)) Then
                        ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "' and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If

                End If
            End If
        End If


        ' Looks up the budget code already stored for this exact detail account. Val converts the
        ' entered code to a number, so 007 and 7 find the same row.
        dtab = objDbfunctions.FunQry("SELECT code_boje from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & Val(TextBoxX1.Text) & "'  and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If (code_g = 7 Or code_g = 8) And dtab.Rows.Count > 0 Then
            ' The budget code of an existing group 7 or 8 account may change only while that
            ' account is unused. A balance in boje_kol, a posting in sanad2 on either column set,
            ' a cheque in dasta_chek or a row in tafsili_hasab2 blocks the change. Saving with the
            ' budget code unchanged skips these queries.
            If Trim(dtab.Rows.Item(0).Item(0).ToString) <> Trim(TextBoxX14.Text) Then

                Dim dta As DataTable = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh, ClsFunction.DataType.DataTable)
                Dim dtb As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh, ClsFunction.DataType.DataTable)
                Dim dtd As DataTable = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh, ClsFunction.DataType.DataTable)
                Dim dte As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh, ClsFunction.DataType.DataTable)
                Dim dtf As DataTable = objDbfunctions.FunQry("SELECT code_t  from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'  and code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & sharh, ClsFunction.DataType.DataTable)


                If dta.Rows.Count > 0 Or dtb.Rows.Count > 0 Or dtd.Rows.Count > 0 Or dte.Rows.Count > 0 Or dtf.Rows.Count > 0 Then
                    ShowMessage(1, "کد حساب " + TextBoxX1.Text + " استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

            End If
        End If
        Dim sharhH As String = ""
        ' Payroll check at the parent level (code_t = 0) across nine sources; p_ep_hasab is
        ' searched twice, through two separate column sets. The UNION labels only tell the
        ' branches apart.
        sharhH = " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sharhH = sharhH & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sharhH = sharhH & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sharhH = sharhH & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sharhH = sharhH & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sharhH = sharhH & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sharhH = sharhH & "  union select '7' from p_shobe where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sharhH = sharhH & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "' and code_ghp='" & code_g & "' and code_mhp='" & code_m & "' and  code_thp =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sharhH = sharhH & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "' and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "' and  code_talalhasabh =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        Dim dtHoghogh As New DataTable
        dtHoghogh = objDbfunctions.FunQry(sharhH, ClsFunction.DataType.DataTable)
        ' Any row at all means the subsidiary is referenced by payroll records, and the message
        ' names the entered account code.
        If dtHoghogh.Rows.Count > 0 Then
            ShowMessage(1, "کد حساب " + TextBoxX1.Text + " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' Nothing has been written before this point, so any answer other than Yes leaves the
        ' database untouched.
        If ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        sabt_mode = 255
        ' code_t is the numeric form of the entered code and is read by the code_hasab calls that
        ' build code_h.
        code_t = Val(TextBoxX1.Text)
        For i As Integer = 0 To dtSal.Rows.Count - 1
            ' Each row of dtSal holds a fiscal-year id in its first column. Groups 7 and 8 are
            ' written only for the current year id, other groups for every row. Under one specific
            ' database name only ids above 10 are written. With ids 9, 10 and 11 and a group 3
            ' account, all three rows get the account, or only id 11 under that database.
            If (((code_g = 7 Or code_g = 8) And set_data.id_salmali = Val(dtSal.Rows.Item(i).Item(0).ToString)) Or (code_g <> 7 And code_g <> 8)) And (set_data.DatabaseName <> "FENSAROAll_BELROTRA" Or (set_data.DatabaseName = "FENSAROAll_BELROTRA" And Val(dtSal.Rows.Item(i).Item(0).ToString) > 10)) Then
                Dim com0 As New SqlCommand
                com0.Connection = ClsFunction.setcon()
                ' Parameterised insert of the full account row for this year id.
                com0.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values" & "(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                com0.Parameters.AddWithValue("@salmali", Val(dtSal.Rows.Item(i).Item(0).ToString))
                com0.Parameters.AddWithValue("@code_g", code_g)
                com0.Parameters.AddWithValue("@code_k", code_k)
                com0.Parameters.AddWithValue("@code_m", code_m)
                com0.Parameters.AddWithValue("@code_t", Trim(TextBoxX1.Text))
                ' Replaces the Arabic letter yeh with the Persian yeh, so a name stored from
                ' either keyboard layout is the same string.
                com0.Parameters.AddWithValue("@name_t", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                com0.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                com0.Parameters.AddWithValue("@m_h", 0)
                com0.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                com0.Parameters.AddWithValue("@code_a", set_data.code_a)
                com0.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                com0.Parameters.AddWithValue("@code_b", set_data.code_b)
                com0.Parameters.AddWithValue("@code_da", set_data.code_da)
                com0.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                ' code_h holds the budget code for groups 7 and 8 and the code built by code_hasab
                ' for other groups. When NoeMali is 4, -1 or 3, or NoeVorod is 1, code_hasab is
                ' used for every group.
                If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 Then
                    If code_g = 7 Or code_g = 8 Then
                        com0.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                    Else
                        com0.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                    End If
                Else
                    com0.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                End If
                com0.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                com0.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                Try
                    ' Opens the shared connection when it is closed; any error raised while
                    ' opening it is discarded at this point.
                    If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
                Catch ex As Exception
                End Try
                Try
                    com0.ExecuteNonQuery()
                Catch ex As Exception
                    Dim com2 As New SqlCommand
                    com2.Connection = ClsFunction.setcon()
                    com2.CommandText = " update tafsili_hasab set name_t=@name_t,sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_boje=@code_boje,code_h=@code_h where salmali='" & Val(dtSal.Rows.Item(i).Item(0).ToString) & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                    com2.CommandType = CommandType.Text
                    com2.Parameters.AddWithValue("@name_t", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                    com2.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                    com2.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                    com2.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                    com2.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                    If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 Then
                        If code_g = 7 Or code_g = 8 Then
                            com2.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                        Else
                            com2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                        End If

                    Else
                        com2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                    End If

                    Try
                        If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
                    Catch ex1 As Exception
                    End Try
                    ' If the update matched no row, the insert's original error message is shown,
                    ' because the row could neither be inserted nor found.
                    If com2.ExecuteNonQuery() = 0 Then
                        ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    ' Only on the update path, and only for groups 7 and 8 outside the listed
                    ' NoeMali/NoeVorod values, boje.fahal is set to match CheckBoxX7.
                    If (code_g = 7 Or code_g = 8) And set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 Then
                        Dim com3 As SqlCommand
                        ' com3 is the same object as com2, so the new text runs on com2's
                        ' connection with com2's earlier parameters still attached, and @fahal is
                        ' added to them.
                        com3 = com2
                        com3.CommandText = " update boje set fahal=@fahal where salmali='" & Val(dtSal.Rows.Item(i).Item(0).ToString) & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                        com3.CommandType = CommandType.Text
                        If CheckBoxX7.Checked = True Then
                            com2.Parameters.AddWithValue("@fahal", 1)
                        Else
                            com2.Parameters.AddWithValue("@fahal", 0)
                        End If
                        Try
                            If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
                        Catch ex2 As Exception
                        End Try
                        Try
                            com2.ExecuteNonQuery()
                        Catch exx As Exception
                            ShowMessage(1, exx.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End Try
                    End If
                End Try
                ' Bank details are written only when the t8 field of Form_tarif_hasab_Bank1 holds
                ' text.
                If Trim(Form_tarif_hasab_Bank1.t8.Text) <> "" Then
                    Dim com3 As New SqlCommand
                    com3.Connection = ClsFunction.setcon()
                    Dim dtbank As New DataTable
                    ' The delete and insert run in one server-side transaction. On any error the
                    ' CATCH block rolls back and re-raises the message through RAISERROR, which
                    ' makes ExecuteNonQuery throw and the message appear below. The delete clears
                    ' earlier bank rows for this year and account, so the insert replaces them.
                    com3.CommandText = "BEGIN TRY BEGIN TRAN; delete from moshakhasat_bank where salmali=" & Val(dtSal.Rows.Item(i).Item(0).ToString) & " and  code_g=" & code_g & " and code_k=" & code_k & "  and code_m=" & code_m & " and code_t=" & Val(TextBoxX1.Text) & " ; insert into moshakhasat_bank(ShSheba,salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek)values" & "(@ShSheba,@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_shobe,@shomare_hesab,@name_hesab,@noe_hasab,@format_chap_chek,@chek); COMMIT TRAN; END TRY BEGIN CATCH IF @@TRANCOUNT > 0 ROLLBACK TRAN; DECLARE @msg nvarchar(2048); SET @msg = ERROR_MESSAGE(); RAISERROR(@msg, 16, 1); END CATCH"
                    com3.Parameters.AddWithValue("@ShSheba", Trim(Form_tarif_hasab_Bank1.TShSheba.Text))
                    com3.Parameters.AddWithValue("@salmali", Val(dtSal.Rows.Item(i).Item(0).ToString))
                    com3.Parameters.AddWithValue("@code_g", code_g)
                    com3.Parameters.AddWithValue("@code_k", code_k)
                    com3.Parameters.AddWithValue("@code_m", code_m)
                    com3.Parameters.AddWithValue("@code_t", Trim(TextBoxX1.Text))
                    com3.Parameters.AddWithValue("@code_t2", 0)
                    com3.Parameters.AddWithValue("@code_shobe", Val(Form_tarif_hasab_Bank1.t3.Text))
                    com3.Parameters.AddWithValue("@shomare_hesab", Trim(Form_tarif_hasab_Bank1.t7.Text))
                    com3.Parameters.AddWithValue("@name_hesab", Trim(Form_tarif_hasab_Bank1.t8.Text))
                    ' noe_hasab and format_chap_chek store the selected indexes of c1 and c2,
                    ' which are -1 when nothing is selected.
                    com3.Parameters.AddWithValue("@noe_hasab", Val(Form_tarif_hasab_Bank1.c1.SelectedIndex))
                    com3.Parameters.AddWithValue("@format_chap_chek", Val(Form_tarif_hasab_Bank1.c2.SelectedIndex))
                    Dim chek As Boolean = Form_tarif_hasab_Bank1.ch1.Checked
                    com3.Parameters.AddWithValue("@chek", chek)
                    Try
                        If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
                    Catch ex As Exception
                    End Try
                    Try
                        com3.ExecuteNonQuery()
                        ' sabt_tanzimatfish runs after each successful bank write, so it runs once
                        ' for every qualifying year.
                        sabt_tanzimatfish()
                    Catch x3 As Exception
                        ShowMessage(1, x3.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End Try
                End If
            End If
            ' Runs for every dtSal row, outside the insert filter above. Sagf comes from
            ' TextboxX_fensaro1 with Latin and Arabic commas removed, so 1,250,000 becomes
            ' 1250000. The where clause requires salmali to equal both the row's id and the
            ' current year id, so only the current year's row can change.
            If CheckBox1.Checked = False Then
                objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows.Item(i).Item(0).ToString) & "'  and code_t='" & TextBoxX1.Text.Replace("'", "''") & "' and code_m='" & code_m & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows.Item(i).Item(0).ToString) & "'  and code_t='" & TextBoxX1.Text.Replace("'", "''") & "' and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            Else
                ' With CheckBox1 checked, the organisational keys are left out of the where
                ' clause, so the matching code is updated across every code_a, code_sh, code_b,
                ' code_da and code_dy value.
                objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows.Item(i).Item(0).ToString) & "'  and code_t='" & TextBoxX1.Text.Replace("'", "''") & "' and code_m='" & code_m & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows.Item(i).Item(0).ToString) & "'  and code_t='" & TextBoxX1.Text.Replace("'", "''") & "' and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "'  ", ClsFunction.DataType.DataTable)

            End If
            ' NoeEtebar and NoeMasraf store the selected indexes of ComboBoxEx4 and ComboBoxEx5,
            ' which are -1 when nothing is selected. As with Sagf, only the current year's row
            ' matches.
            objDbfunctions.FunQry(" update tafsili_hasab set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "'    where   salmali='" & Val(dtSal.Rows.Item(i).Item(0).ToString) & "'  and code_t='" & TextBoxX1.Text.Replace("'", "''") & "' and code_m='" & code_m & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        Next
        ' Runs once after every year row has been processed, followed by the list reload and the
        ' form reset, so the reload reflects the completed writes.
        sabt_Kala()
        db_tafsli_show()
        reset_tafsili()
    End Sub


End Class
