' Validates a moein_hasab account entered on the form and writes it to the database, adding it as
' a new row or, if the insert fails, updating the existing one. sabt_mSh checks the inputs first:
' the account code, the name and its uniqueness, the parent code_g/code_k, and the code_boje rules
' chosen by set_narmafzar and set_data.salmali. Every rejection shows a message and exits before
' anything is written. Once the user confirms, it writes one row per dtSal year through SqlCommand
' parameters, with Sagf and NoeEtebar/NoeMasraf set by follow-up updates. sabt_mDeh runs an extra
' parent-usage check and then hands off to sabt_mSh. Option Compare Text makes every string = and
' <> here case-insensitive, including the DatabaseName test.
Option Compare Text
Imports System.Data.SqlClient
Imports Fensaro
Imports Bravara.ClsFunction
Imports calriro.modPublic
Imports Chekad.set_data
Partial Public Class Form_tarif_hasab
    Inherits Form

    Private Sub sabt_mSh()
        ' The account code must be non-blank after trimming. Like every check below, a failure
        ' shows an error, focuses the offending box and leaves through Exit Sub, so nothing is
        ' written until all checks pass.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' The account name must also be non-blank. The next query uses it to test that the name is
        ' unique.
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        End If
        ' Looks for a different code_m under the same code_g/code_k, salmali and organization
        ' codes whose name_m matches the entered name. For example, entering code 12 named X when
        ' code 9 already holds X returns 9, and the message shows that code. Excluding the
        ' account's own code_m lets an existing account be re-saved under its current name.
        dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g =" & "'" & code_g & "'" & " and code_k =" & "'" & code_k & "'" & " and code_m <>" & "'" & Trim(TextBoxX1.Text).Replace("'", "''") & "'" & " and " &
                                     toPersianSQL(" name_m =N'" & Trim(TextBoxX2.Text).Replace("'", "''") & "' ") & " and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام حساب در کد " & Trim(dtab.Rows(0).Item(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        Else
        End If
        ' The parent group and ledger (code_g, code_k) must both be at least 1, and TextBoxX10
        ' must hold text. Without them, the budget rules and the insert below would have no parent
        ' to work with.
        If code_g < 1 Or code_k < 1 Or Trim(TextBoxX10.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If CheckBoxX7.Checked = True Then
            Dim DT_moein As DataTable = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "' and code_g='" & code_g &
                 "' and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
            Dim DT_Tafsil As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g &
            "' and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
            Dim dt_moein1 As DataTable = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "' and code_g='" & code_g &
             "' and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
            Dim dt_tafsil1 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g &
            "' and code_md='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
            If DT_moein.Rows.Count > 0 Or DT_Tafsil.Rows.Count > 0 Or dt_moein1.Rows.Count > 0 Or dt_tafsil1.Rows.Count > 0 Then
            End If
        End If
        ' The code_boje rules fall into three mutually exclusive ElseIf branches. This first one
        ' applies when salmali is at least 1399 and NoeMali is 1, or NoeMali is 0 with SystemB
        ' set. It only checks the length of TextBoxX14 and does no duplicate lookup.
        If set_data.salmali >= 1399 And (set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True)) Then
            ' Length is read from the untrimmed text, so spaces count. For code_g 7, "12345" (5
            ' characters) is rejected, while " 12345" (6 characters) passes.
            If code_g = 7 And TextBoxX14.Text.Length < 6 Then
                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            ElseIf code_g = 8 And code_k < 4 Then
                If TextBoxX14.Text.Length < 6 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            ElseIf code_g = 8 And code_k > 3 Then
                If TextBoxX14.Text.Length < 2 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
        ElseIf set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> 3 And set_narmafzar.NoeMali <> 2 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 5 And set_data.salmali < 1396 Then
            ' Only groups 7 and 8 carry a budget code, and for them an empty code is refused. For
            ' code_g 8 with code_k outside 1 to 3, only non-emptiness and the duplicate check
            ' below apply.
            If code_g = 7 Or code_g = 8 Then
                If Trim(TextBoxX14.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If
                If code_g = 7 Then
                    TextBoxX14.MaxLength = 2
                    ' The trimmed text is compared as a string, so it must be exactly one of "01"
                    ' to "07". "1" and "001" are both rejected.
                    If set_narmafzar.NoeMali <> 5 And Trim(TextBoxX14.Text) <> "01" And Trim(TextBoxX14.Text) <> "02" And Trim(TextBoxX14.Text) <> "03" And Trim(TextBoxX14.Text) <> "04" And Trim(TextBoxX14.Text) <> "05" And Trim(TextBoxX14.Text) <> "06" And Trim(TextBoxX14.Text) <> "07" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                End If
                If set_narmafzar.NoeMali <> 5 And code_g = 8 And (code_k = 1 Or code_k = 2) Then
                    ' For code_g 8 with code_k 1 or 2, only the one-character strings "1" to "4"
                    ' are accepted.
                    If Trim(TextBoxX14.Text) <> "1" And Trim(TextBoxX14.Text) <> "2" And Trim(TextBoxX14.Text) <> "3" And Trim(TextBoxX14.Text) <> "4" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                End If
                If set_narmafzar.NoeMali <> 5 And code_g = 8 And code_k = 3 Then
                    ' For code_g 8 with code_k 3, the accepted strings are "301" to "309".
                    If Trim(TextBoxX14.Text) <> "301" And Trim(TextBoxX14.Text) <> "302" And Trim(TextBoxX14.Text) <> "303" And Trim(TextBoxX14.Text) <> "304" And Trim(TextBoxX14.Text) <> "305" And Trim(TextBoxX14.Text) <> "306" And Trim(TextBoxX14.Text) <> "307" And Trim(TextBoxX14.Text) <> "308" And Trim(TextBoxX14.Text) <> "309" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                End If
                ' The code_boje must not already belong to another code_m under the same
                ' code_g/code_k, year and organization. The account's own row is excluded so that
                ' re-saving it with its current code passes.
                dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g =" & "'" & code_g & "'" & " and salmali=" & "'" & set_data.id_salmali & "'" & "  and code_k =" & "'" & code_k & "'" &
                                             " and code_m <>" & "'" & Trim(TextBoxX1.Text).Replace("'", "''") & "'" & " and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "' " & " and salmali=" & Trim(set_data.id_salmali.ToString) _
                                             & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                Else
                End If
            End If
        ElseIf set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> 3 And set_narmafzar.NoeMali <> 2 And set_narmafzar.NoeMali <> -1 And set_data.salmali >= 1396 Then
            If code_g = 7 Then
                ' For NoeMali 5, the box accepts up to five typed characters for code_g 7.
                ' Otherwise it accepts four, which matches the four-digit values checked below.
                If set_narmafzar.NoeMali = 5 Then
                    TextBoxX14.MaxLength = 5
                Else
                    TextBoxX14.MaxLength = 4
                End If
                If Trim(TextBoxX14.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If
                ' Val reads the leading number, so "3000", "03000" and "3000x" all count as 3000
                ' and pass, while "3500" fails. Only whole thousands from 1000 to 7000 are
                ' accepted.
                If set_narmafzar.NoeMali <> 5 And Val(TextBoxX14.Text) <> 1000 And Val(TextBoxX14.Text) <> 2000 And Val(TextBoxX14.Text) <> 3000 And Val(TextBoxX14.Text) <> 4000 And Val(TextBoxX14.Text) <> 5000 And Val(TextBoxX14.Text) <> 6000 And Val(TextBoxX14.Text) <> 7000 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If
                ' The duplicate test compares the trimmed text, not its Val value. So "03000" does
                ' not collide with a stored "3000", even though both passed the numeric check
                ' above.
                dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g =" & "'" & code_g & "'" & "  and salmali=" & "'" & set_data.id_salmali & "'" & "  and code_k =" & "'" & code_k & "'" &
                                             " and code_m <>" & "'" & Trim(TextBoxX1.Text).Replace("'", "''") & "'" & " and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da _
                                             & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                Else
                End If
            End If
            ' For code_g 8 with code_k 1 or 2, the accepted values are 10000, 20000, 30000 and
            ' 40000 by Val, unless NoeMali is 5. The same empty and duplicate checks follow.
            If code_g = 8 And (code_k = 1 Or code_k = 2) Then
                TextBoxX14.MaxLength = 5
                If Trim(TextBoxX14.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If
                If set_narmafzar.NoeMali <> 5 And Val(TextBoxX14.Text) <> 10000 And Val(TextBoxX14.Text) <> 20000 And Val(TextBoxX14.Text) <> 30000 And Val(TextBoxX14.Text) <> 40000 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If
                dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g =" & "'" & code_g & "'" & "  and salmali=" & "'" & set_data.id_salmali & "'" & "  and code_k =" & "'" & code_k & "'" & " and code_m <>" & "'" & Trim(TextBoxX1.Text).Replace("'", "''") & "'" &
                        " and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                Else
                End If
            End If
            ' For code_g 8 with code_k 3, the accepted values are 301 to 308 by Val. The second
            ' branch also accepts 309, but this one does not.
            If code_g = 8 And code_k = 3 Then
                TextBoxX14.MaxLength = 5
                If Trim(TextBoxX14.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If
                If set_narmafzar.NoeMali <> 5 And Val(TextBoxX14.Text) <> 301 And Val(TextBoxX14.Text) <> 302 And Val(TextBoxX14.Text) <> 303 And Val(TextBoxX14.Text) <> 304 And Val(TextBoxX14.Text) <> 305 And Val(TextBoxX14.Text) <> 306 And Val(TextBoxX14.Text) <> 307 And Val(TextBoxX14.Text) <> 308 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If
                dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g =" & "'" & code_g & "'" & "  and salmali=" & "'" & set_data.id_salmali & "'" & "  and code_k =" & "'" & code_k & "'" & " and code_m <>" & "'" & Trim(TextBoxX1.Text).Replace("'", "''") & "'" &
                                             " and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                Else
                End If
            End If
        End If

        ' Fetches the code_boje already stored for this exact code_m, with no salmali filter, so
        ' an edit can be compared against its saved budget code. If no row is found, the account
        ' is new and the block below is skipped.
        dtab = objDbfunctions.FunQry("SELECT code_boje  from moein_hasab  where code_g =" & "'" & code_g & "'" & " and code_k =" & "'" & code_k & "'" & " and code_m ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'" & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
        If (code_g = 7 Or code_g = 8) And dtab.Rows.Count > 0 Then
            ' Changing the budget code of an existing group 7/8 account is allowed only if the
            ' account is unused. Usage means tafsili_hasab children, sanad2 lines posted directly
            ' to it (code_t 0), pish_farz rows, or sanad2 lines that reference it through the
            ' code_kd/code_gd/code_md columns. Any one of these refuses the save.
            If Not (Trim(dtab.Rows(0).Item(0).ToString()) = Trim(TextBoxX14.Text)) Then
                Dim dt_moeinident_farz As New DataTable
                Dim dt_tafs_farz As New DataTable
                Dim dt_tafs_farz1 As New DataTable
                ' dtab is reused here to hold the tafsili_hasab rows under this code_m, replacing
                ' the code_boje lookup it held a moment ago.
                dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g =" & "'" & code_g & "'" & " and code_k =" & "'" & code_k & "'" & " and code_m ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'" & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                dt_moeinident_farz = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and  code_t =0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                dt_tafs_farz = objDbfunctions.FunQry("select code_h from pish_farz where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                dt_tafs_farz1 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                If dtab.Rows.Count > 0 Or dt_moeinident_farz.Rows.Count > 0 Or dt_tafs_farz.Rows.Count > 0 Or dt_tafs_farz1.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' A No answer leaves before any database write, so every exit up to this point leaves the
        ' data untouched.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        sabt_mode = 255
        ' code_m holds the numeric form of the code, which code_hasab receives below. For example,
        ' " 012" becomes 12.
        code_m = CInt(Val(TextBoxX1.Text))
        ' Each dtSal row supplies a salmali in column 0, and the account is written once per row.
        ' The shared connection is opened if it is closed, and any error from opening it is
        ' swallowed.
        For i = 0 To dtSal.Rows.Count - 1
            Try
                If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
            Catch ex As Exception
            End Try
            ' And binds tighter than Or here. Groups 7 and 8 are written only for the row equal to
            ' set_data.id_salmali, while other groups are written for every row. For example, with
            ' id_salmali 5 and rows 4, 5 and 6, a code_g 7 account is inserted only for 5, and a
            ' code_g 3 account for all three. For one specific DatabaseName, only rows whose value
            ' is above 10 are written.
            If ((code_g = 7 Or code_g = 8) And set_data.id_salmali = Val(dtSal.Rows(i).Item(0).ToString) Or code_g <> 7 And code_g <> 8) And (set_data.DatabaseName <> "CHEKADAll_BELROTRA" Or (set_data.DatabaseName = "CHEKADAll_BELROTRA" And Val(dtSal.Rows(i).Item(0).ToString) > 10)) Then
                Dim cmd As New SqlCommand
                cmd.Connection = setcon()
                cmd.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                ' The salmali comes from the loop row, not from set_data, so each year gets its
                ' own copy of the account.
                cmd.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(i).Item(0).ToString))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", Trim(TextBoxX1.Text))
                ' Arabic yeh is replaced with Persian yeh, so names typed with either keyboard are
                ' stored the same way.
                cmd.Parameters.AddWithValue("@name_m", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                cmd.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                cmd.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                ' For groups 7 and 8, code_h takes the typed budget code unless NoeMali is 4, 3 or
                ' -1 or NoeVorod is 1. NoeMali 2 is not excluded here, even though every
                ' validation branch skips it. In all other cases, code_h comes from code_hasab
                ' built from code_g, code_k and the numeric code_m.
                If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 Then
                    If code_g = 7 Or code_g = 8 Then
                        cmd.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                    Else
                        cmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, 0, 0)))
                    End If
                Else
                    cmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, 0, 0)))
                End If
                cmd.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                ' code_boje is stored for every group, so for accounts outside 7 and 8 it holds
                ' whatever TextBoxX14 contains.
                cmd.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                ' An insert that throws for any reason is treated as an edit of an existing row.
                ' The fallback updates the related boje and tafsili_hasab flags first and then the
                ' moein_hasab row itself.
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Dim command_b As New SqlCommand
                    command_b.Connection = setcon()

                    ' The boje fahal flag follows CheckBoxX7 as 1 or 0. This happens only for
                    ' groups 7 and 8, under the same NoeMali/NoeVorod condition that chooses the
                    ' typed code_h.
                    If (code_g = 7 Or code_g = 8) And (set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3) Then
                        command_b.CommandText = " update boje set fahal=@fahal where salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                        command_b.CommandType = CommandType.Text
                        If CheckBoxX7.Checked = True Then
                            command_b.Parameters.AddWithValue("@fahal", 1)
                        Else
                            command_b.Parameters.AddWithValue("@fahal", 0)
                        End If
                        command_b.ExecuteNonQuery()
                    End If

                    ' command_b is reused for a second update, which pushes the CheckBoxX7 state
                    ' down to every tafsili_hasab row of this account for the loop's salmali.
                    command_b.CommandText = " update tafsili_hasab set g_fahal=@g_fahal where salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                    command_b.CommandType = CommandType.Text
                    If CheckBoxX7.Checked = True Then
                        command_b.Parameters.AddWithValue("@g_fahal", 1)
                    Else
                        command_b.Parameters.AddWithValue("@g_fahal", 0)
                    End If
                    command_b.ExecuteNonQuery()
                    Dim utestcmd As New SqlCommand
                    utestcmd.Connection = setcon()
                    utestcmd.CommandType = CommandType.Text
                    ' Unlike the insert, this filter compares code_m with Val of the box. So "
                    ' 012" matches a row stored as 12.
                    utestcmd.CommandText = " update moein_hasab set name_m=@name_m , maheat_h=@maheat_h,sharh=@sharh,g_fahal=@g_fahal,code_boje=@code_boje,code_h=@code_h " & " where salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                    utestcmd.CommandType = CommandType.Text
                    utestcmd.Parameters.AddWithValue("@name_m", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                    utestcmd.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                    utestcmd.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                    utestcmd.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                    utestcmd.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                    ' code_h is chosen by the same rule as on insert, so an edited row ends up
                    ' with the same code_h a fresh insert would have given it.
                    If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 Then
                        If code_g = 7 Or code_g = 8 Then
                            utestcmd.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                        Else
                            utestcmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, 0, 0)))
                        End If
                    Else
                        utestcmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, 0, 0)))
                    End If
                    ' The original insert error is shown only when the fallback update also
                    ' changed no row. In that case the account neither existed nor could be
                    ' inserted. If the update succeeds, the exception is dropped silently.
                    If utestcmd.ExecuteNonQuery() = 0 Then
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                End Try
            End If
            ' Sagf is taken as Val of the amount after removing Latin and Arabic commas, so
            ' "1,250,000" is stored as 1250000. Each statement tests salmali against both the loop
            ' row and set_data.id_salmali, so rows change only in the iteration where the two are
            ' equal. These updates run even in iterations that skipped the insert.
            If CheckBox1.Checked = False Then
                objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_chekad1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_chekad1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_m='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_chekad1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)
            Else
                objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_chekad1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_chekad1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_m='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_chekad1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)
            End If
            ' NoeEtebar and NoeMasraf store the SelectedIndex positions of the two combo boxes
            ' rather than their texts, so reordering those lists changes what the stored numbers
            ' mean.
            objDbfunctions.FunQry(" update moein_hasab set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "' " & "  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)
        Next
        ' The list refresh and form reset run only after every year has been written. Each
        ' rejection above exits before reaching them, which keeps the user's entries on screen for
        ' correction.
        db_moein_show()
        reset_moein()
    End Sub
    ''' <summary>
    ''' Saves a sub-ledger account for a village (NoeMali 3). As sabt_tDeh does one level down, a
    ''' ledger that has no sub-ledger yet must not carry postings of its own (sanad2 lines with
    ''' code_m 0, revenue lines with code_m_daramad 0); the save itself is sabt_mSh's, whose
    ''' budget-code rules skip NoeMali 3.
    ''' </summary>
    Private Sub sabt_mDeh()
        ' The parent-usage check runs only when a parent is chosen. Without one, control goes
        ' straight to sabt_mSh, which rejects the missing parent itself.
        If code_g >= 1 And code_k >= 1 Then
            ' w and org hold the organization filter and its name/value parameter pairs, shared by
            ' all the queries below, so each statement is parameterized the same way.
            Dim w As String = " and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            Dim org() As Object = {"@g", code_g, "@k", code_k, "@code_a", set_data.code_a, "@code_sh", set_data.code_sh, "@code_b", set_data.code_b, "@code_da", set_data.code_da, "@code_dy", set_data.code_dy}
            ' The usage check applies only while no moein_hasab row exists under this
            ' code_g/code_k, that is, when this save would add the first one.
            If QryTable("select code_m from moein_hasab where code_g=@g and code_k=@k" & w, org).Rows.Count < 1 Then
                ' Collects every use of the parent at code_m 0: sanad2 lines plus rows in the two
                ' revenue tables keyed by their _daramad columns. Union merges duplicate values,
                ' but only whether any row exists matters.
                Dim used As DataTable = QryTable("select code_k from sanad2 where code_g=@g and code_k=@k and code_m=0" & w & _
                    " union select code_k_daramad from daryaft_daramad where code_g_daramad=@g and code_k_daramad=@k and code_m_daramad=0" & w & _
                    " union select code_k_daramad from daramad_daramad where code_g_daramad=@g and code_k_daramad=@k and code_m_daramad=0" & w, org)
                ' Any use at code_m 0 blocks the first child account, and the save stops before
                ' sabt_mSh is called.
                If used.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "حساب کل فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
        End If
        ' Every other check and the write itself happen in sabt_mSh, which applies its own rules,
        ' including the NoeMali exclusions on budget codes.
        sabt_mSh()
    End Sub

End Class
