' Adds or updates a second-level account row in tafsili_hasab2 beneath a parent picked elsewhere
' on the form. The parent is identified by the shared fields code_g, code_k, code_m and code_t
' together with the qualifiers code_a, code_sh, code_b, code_da and code_dy. sabt_t2Sh reads the
' entry textboxes and runs a chain of lookups through objDbfunctions.FunQry. Only after a Yes
' confirmation does it write to tafsili_hasab2, boje, boje_kol, sanad2 and moshakhasat_bank for
' each year in dtSal. Bank fields come from Form_tarif_hasab_Bank1. SqlText escapes text spliced
' into the concatenated queries. Option Compare Text makes string = and <> case-insensitive here.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

#Region "t2"
    ''' <summary>
    ''' Validates a second-level account under the parent chosen through code_g, code_k, code_m and
    ''' code_t, then saves it. Every failed check shows a message and returns before any write. On
    ''' confirmation the account, its budget row and its bank details are written once per
    ''' qualifying year in dtSal.
    ''' </summary>
    Private Sub sabt_t2Sh()
        If TabControl1.SelectedTab.Name = "TabItem22" And code_g = 1 And code_k = 11 And code_m = 2 Then
            Dim dtabl_supply As New DataTable

            dtabl_supply = objDbfunctions.FunQry("SELECT  code_g  FROM  moshakhasat_bank  where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t2='0' and code_t='" & code_t & "' and salmali=" & Trim(id_salmali.ToString) & " ", ClsFunction.DataType.DataTable)
            If dtabl_supply.Rows.Count > 0 Then
            End If
        End If

        ' Checks run in a fixed order and the first failure wins: empty code, empty name,
        ' duplicate name, parent already used, no parent chosen, then the parent-state lookups.
        ' Whitespace-only input counts as empty because of Trim. Each failure moves focus to the
        ' field the user must correct, where the code sets one.
        If Trim(TextBoxX1.Text) = "" Then

            ' Every message in this method goes through Pmsgbox.ShowMessage with right-aligned
            ' text. A validation failure returns control to the user without writing anything to
            ' the database.
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK,
                             MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()

        ElseIf Trim(TextBoxX2.Text) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK,
                             MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()

        Else

            ' Rejects a name already held by a sibling under the same parent, year (id_salmali)
            ' and qualifiers. The code_t2 <> filter leaves out the row being edited, so resaving
            ' an existing account under its own name passes, while reusing that name under another
            ' code fails. The name condition is produced by ClsFunction.toPersianSQL. SqlText
            ' doubles any quote in the typed text before it is spliced in.
            dtab = objDbfunctions.FunQry("SELECT code_t2  from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & SqlText(Trim(TextBoxX1.Text)) & "'  and " & ClsFunction.toPersianSQL(" name_t2 =N'" & SqlText(Trim(TextBoxX2.Text)) & "' ") & " and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            If dtab.Rows.Count > 0 Then

                ' The message quotes the first clashing row's code_t2, so the user sees which code
                ' already owns the name. Exit Sub stops before any write.
                Pmsgbox.ShowMessage(1, "نام حساب در کد " & Trim(dtab.Rows(0).Item(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK,
                             MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX2.Focus()
                Exit Sub

            End If

            If CheckBoxX7.Checked Then

                Dim dtab_boje_kol As DataTable = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & SqlText(Trim(TextBoxX1.Text)) & "' and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                Dim dtab_sanad2 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and   code_t2='" & SqlText(Trim(TextBoxX1.Text)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                Dim dtab_dasta_chek As DataTable = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2='" & SqlText(Trim(TextBoxX1.Text)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                Dim dtab_sanad2d As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td ='" & code_t & "'  and  code_t2d='" & SqlText(Trim(TextBoxX1.Text)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                If dtab_boje_kol.Rows.Count > 0 Or dtab_sanad2.Rows.Count > 0 Or dtab_dasta_chek.Rows.Count > 0 Or dtab_sanad2d.Rows.Count > 0 Then

                End If

            End If

            ' Gathers evidence that the parent already carries activity on rows keyed with code_t2
            ' '0': nonzero sum_mande in boje_kol, and any row in daryaft_daramad or
            ' daramad_daramad, which use their *_daramad columns for the parent codes. UNION
            ' merges the three selects, so only whether any row comes back matters, not the values
            ' selected.
            Dim Str As String = ""

            Str = Str & "select code_h from boje_kol where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='0' and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            Str = Str & " union select '1' as a from daryaft_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad='" & code_t & "'  and code_t2_daramad='0'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            Str = Str & " union select '2' as a from daramad_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad='" & code_t & "'  and code_t2_daramad='0'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

            Dim dtab_boje_kol_sub As DataTable = objDbfunctions.FunQry(Str, ClsFunction.DataType.DataTable)
            ' The same code_t2 '0' test runs against sanad2 and dasta_chek. Unlike the boje_kol
            ' part, these count any matching row, whatever its amounts.
            Dim dtab_sanad2_sub As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='0'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            Dim dtab_dasta_chek_sub As DataTable = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "'  and code_t2='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            ' sanad2 is searched a second time on its parallel code_kd..code_t2d columns. A parent
            ' referenced on either side of a sanad2 row therefore counts as used.
            Dim dtab_sanad2d_sub As DataTable = objDbfunctions.FunQry("select * from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td='" & code_t & "'  and code_t2d='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            ' A hit from any of the four lookups blocks the save. There is no Exit Sub here
            ' because every remaining step sits in the ElseIf and Else branches, so the method
            ' ends after the message.
            If dtab_boje_kol_sub.Rows.Count > 0 Or dtab_sanad2_sub.Rows.Count > 0 Or dtab_dasta_chek_sub.Rows.Count > 0 Or dtab_sanad2d_sub.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, "کد حساب تفصیلی1 استفاده شده است", "خطا", MessageBoxButtons.OK,
                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            ElseIf code_g < 1 Or code_k < 1 Or code_m < 0 Or code_t < 0 Or Trim(TextBoxX11.Text) = "" Then

                ' The ElseIf guarding this message requires code_g and code_k of at least 1,
                ' code_m and code_t of at least 0, and a nonblank TextBoxX11. Zero is therefore
                ' accepted for code_m or code_t but not for code_g or code_k.
                Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK,
                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Else

                ' A parent whose tafsili_hasab row for this year is flagged noe_vabaste '1' cannot
                ' take second-level accounts, and the save is refused.
                dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "' and salmali=" & Trim(id_salmali.ToString) & "and noe_vabaste='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                If dtab.Rows.Count > 0 Then

                    Pmsgbox.ShowMessage(1, "برای حساب  تفصیلی فوق حساب وابسته تعریف شده است", "خطا", MessageBoxButtons.OK,
                               MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Else

                    ' A g_fahal of 1 on the moein_hasab row above the parent blocks the save. That
                    ' row is matched on code_g, code_k and code_m only. The next query repeats the
                    ' test one level lower, on the parent's own tafsili_hasab row, with code_t
                    ' added. Either hit shows the same message.
                    dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and salmali=" & Trim(id_salmali.ToString) & "and g_fahal=1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                    If dtab.Rows.Count > 0 Then

                        Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق غیر فعال شده است", "خطا", MessageBoxButtons.OK,
                               MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Else

                        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "' and salmali=" & Trim(id_salmali.ToString) & "and g_fahal=1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)


                        If dtab.Rows.Count > 0 Then

                            Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق غیر فعال شده است", "خطا", MessageBoxButtons.OK,
                               MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Else

                            ' Counts the second-level accounts that already exist under the parent
                            ' for this year. The usage checks below run only when there are none,
                            ' that is, when this would be the first child. Once a child exists
                            ' they are skipped.
                            dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "'   and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)


                            If dtab.Rows.Count < 1 Then

                                ' Each lookup below exits on its first hit, so the user sees one
                                ' message per attempt. This one looks for sanad2 postings made
                                ' directly on the parent with code_t2 '0'.
                                dtab = objDbfunctions.FunQry("SELECT code_m from sanad2  where  code_t2='0' and    code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                                If dtab.Rows.Count > 0 Then
                                    Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق استفاده شده است", "خطا", MessageBoxButtons.OK,
                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Exit Sub

                                End If

                                ' daramad2 and daryaft2 are matched through their *_h_a columns on
                                ' the four parent codes only. There is no year or code_a..code_dy
                                ' filter, so use of the parent in any year or qualifier set blocks
                                ' the first child.
                                dtab = objDbfunctions.FunQry("SELECT code_g_h_a  from daramad2  where code_g_h_a ='" & code_g & "' and code_k_h_a ='" & code_k & "' and code_m_h_a ='" & code_m & "'  and code_t_h_a ='" & code_t & "' ", ClsFunction.DataType.DataTable)

                                If dtab.Rows.Count > 0 Then
                                    Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق استفاده شده است", "خطا", MessageBoxButtons.OK,
                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Exit Sub

                                End If

                                dtab = objDbfunctions.FunQry("SELECT code_g_h_a  from daryaft2  where code_g_h_a ='" & code_g & "' and code_k_h_a ='" & code_k & "' and code_m_h_a ='" & code_m & "'  and code_t_h_a ='" & code_t & "' ", ClsFunction.DataType.DataTable)

                                If dtab.Rows.Count > 0 Then
                                    Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق استفاده شده است", "خطا", MessageBoxButtons.OK,
                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Exit Sub

                                End If

                                ' The two receipt-side tables name the parent columns differently
                                ' (code_*_bankr and code_*b) but do filter on the qualifiers. A
                                ' hit in either shows the receipt-system message and exits.
                                dtab = objDbfunctions.FunQry("SELECT code_g_bankr from nagde_vagozari_bank  where code_g_bankr ='" & code_g & "' and code_m_bankr ='" & code_m & "' and code_k_bankr ='" & code_k & "' and code_t_bankr ='" & code_t & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                                If dtab.Rows.Count > 0 Then
                                    Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق در سیستم دریافت  استفاده شده است", "خطا", MessageBoxButtons.OK,
                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Exit Sub

                                End If

                                dtab = objDbfunctions.FunQry("SELECT code_gb from nagde_vagozari_daryafty1  where code_gb ='" & code_g & "' and code_mb ='" & code_m & "' and code_kb ='" & code_k & "' and code_tb ='" & code_t & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

                                If dtab.Rows.Count > 0 Then
                                    Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق در سیستم دریافت  استفاده شده است", "خطا", MessageBoxButtons.OK,
                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Exit Sub

                                End If

                            End If

                            ' Budget-code length rules for salmali 1399 and later, applied when
                            ' NoeMali is 1, or when NoeMali is 0 with SystemB set. Only minimum
                            ' lengths are checked here, with no comparison against the parent's
                            ' budget code. Group 7 needs at least 6 characters, and so does group
                            ' 8 with code_k up to 3. Group 8 with code_k of 4 or more needs at
                            ' least 12, so code_k 5 with an 8-character entry is refused. Other
                            ' groups pass with any TextBoxX14, including empty.
                            If set_data.salmali >= 1399 And (set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True)) Then

                                If code_g = 7 And TextBoxX14.Text.Length < 6 Then
                                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                               MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Exit Sub

                                End If

                                If code_g = 8 And code_k < 4 Then

                                    If TextBoxX14.Text.Length < 6 Then
                                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                   MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        Exit Sub

                                    End If
                                End If

                                If code_g = 8 And code_k > 3 Then

                                    If TextBoxX14.Text.Length < 12 Then
                                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                   MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        Exit Sub

                                    End If
                                End If
                            Else

                                ' Otherwise the parent's code_boje is read from tafsili_hasab so
                                ' the entry can be compared with it. Later branches read
                                ' Dtab_Boje.Rows(0), so they rely on that parent row being present
                                ' for this year.
                                Dim Dtab_Boje As New DataTable

                                Dtab_Boje = objDbfunctions.FunQry(" SELECT code_boje  from tafsili_hasab  where  salmali='" & id_salmali & "' and   code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "'  and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                ' Rules for salmali before 1396, applied only when NoeVorod is not
                                ' 1 and NoeMali is none of 4, -1, 5, 3 and 2. Inside this block
                                ' NoeMali is never 5, so the NoeMali <> 5 terms in the tests below
                                ' always hold.
                                If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 5 And set_narmafzar.NoeMali <> 3 And set_narmafzar.NoeMali <> 2 And set_data.salmali < 1396 Then
                                    If code_g = 7 Or code_g = 8 Then
                                        If Trim(TextBoxX14.Text) = "" Then
                                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK,
                                              MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            TextBoxX14.Focus()
                                            Exit Sub
                                        End If

                                        ' Group 7: the entry needs at least 7 characters, must
                                        ' start with the parent's code_boje compared over 4
                                        ' characters, and characters 5 to 7 must not read as zero.
                                        ' With parent 1203, the entry 1203015 passes because Val
                                        ' of 015 is 15. 1203000 fails the zero test and 1204015
                                        ' fails the prefix test. And binds tighter than Or, so the
                                        ' prefix test stands on its own in the condition.
                                        If code_g = 7 Then
                                            If set_narmafzar.NoeMali <> 5 And Len(TextBoxX14.Text) < 7 Or (Trim(Dtab_Boje.Rows(0).Item(0).ToString) <> Mid(TextBoxX14.Text, 1, 4)) Then
                                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                TextBoxX14.Focus()
                                                Exit Sub
                                            End If

                                            If set_narmafzar.NoeMali <> 5 And Val(Mid(TextBoxX14.Text, 5, 3)) = 0 Then
                                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                               MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                TextBoxX14.Focus()
                                                Exit Sub
                                            End If
                                        End If
                                        ' Group 8 with code_k 1 or 2: at least 6 characters, the
                                        ' first 3 equal to the parent's code_boje, and characters
                                        ' 4 to 6 nonzero. With parent 305, the entry 305012 passes
                                        ' and 305000 is refused.
                                        If set_narmafzar.NoeMali <> 5 And code_g = 8 And (code_k = 1 Or code_k = 2) Then
                                            If Len(TextBoxX14.Text) < 6 Or (Trim(Dtab_Boje.Rows(0).Item(0).ToString) <> Mid(TextBoxX14.Text, 1, 3)) Then
                                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                TextBoxX14.Focus()
                                                Exit Sub
                                            End If
                                            If Val(Mid(TextBoxX14.Text, 4, 3)) = 0 Then
                                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                               MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                TextBoxX14.Focus()
                                                Exit Sub
                                            End If
                                        End If
                                        ' Group 8 with code_k 3: at least 10 characters, the first
                                        ' 6 equal to the parent's code_boje, and characters 7 to
                                        ' 10 nonzero. With parent 123456, the entry 1234560007
                                        ' passes and 1234560000 is refused.
                                        If set_narmafzar.NoeMali <> 5 And code_g = 8 And code_k = 3 Then
                                            If Len(TextBoxX14.Text) < 10 Or (Trim(Dtab_Boje.Rows(0).Item(0).ToString) <> Mid(TextBoxX14.Text, 1, 6)) Then
                                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                TextBoxX14.Focus()
                                                Exit Sub
                                            End If
                                            If Val(Mid(TextBoxX14.Text, 7, 4)) = 0 Then
                                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                               MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                TextBoxX14.Focus()
                                                Exit Sub
                                            End If
                                        End If

                                        ' The budget code must be unique among the parent's other
                                        ' children in this year and qualifier set. The code_t2 <>
                                        ' filter lets an account keep its own budget code when it
                                        ' is saved again.
                                        dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & code_g & "'  and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & SqlText(Trim(TextBoxX1.Text)) & "' and code_boje ='" & SqlText(Trim(TextBoxX14.Text)) & "'  and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                        If dtab.Rows.Count > 0 Then
                                            Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK,
                                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            TextBoxX14.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                                ' Rules for salmali 1396 and later, applied when NoeVorod is not 1
                                ' and NoeMali is none of 4, -1, 3 and 2. NoeMali 5 is allowed in
                                ' here and relaxes several tests below. Dtab_Boje is reloaded with
                                ' the same parent and qualifier filter.
                                If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 And set_narmafzar.NoeMali <> 2 And set_data.salmali >= 1396 Then
                                    Dtab_Boje = objDbfunctions.FunQry(" SELECT code_boje  from tafsili_hasab  where salmali='" & id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                    If code_g = 7 Then
                                        If set_narmafzar.NoeMali = 5 Then

                                        Else

                                        End If
                                        ' Group 7 always needs a nonempty budget code, even when
                                        ' NoeMali is 5.
                                        If Trim(TextBoxX14.Text) = "" Then
                                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK,
                                                            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            TextBoxX14.Focus()
                                            Exit Sub
                                        End If
                                        ' The expected prefix is built from the parent's code: its
                                        ' first character, a literal 0, then its second character.
                                        ' Parent 12 gives 102, so 102005 passes. 10200 also
                                        ' passes, because only 4 characters are required. 12 fails
                                        ' on length and 112005 fails on prefix. An entry whose
                                        ' numeric value equals the parent's is also refused. With
                                        ' NoeMali 5 the whole test is skipped without a message.
                                        If Len(TextBoxX14.Text) < 4 Or (Mid(Dtab_Boje.Rows(0).Item(0).ToString, 1, 1) + "0" + Mid(Dtab_Boje.Rows(0).Item(0).ToString, 2, 1) <> Mid(TextBoxX14.Text, 1, 3) Or Val(Dtab_Boje.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text)) Then
                                            If set_narmafzar.NoeMali <> 5 Then
                                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                TextBoxX14.Focus()
                                                Exit Sub
                                            End If
                                        End If

                                        ' The sibling-uniqueness check is enforced here only when
                                        ' NoeMali is not 5.
                                        dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & code_g & "' and salmali='" & id_salmali & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & SqlText(Trim(TextBoxX1.Text)) & "' and code_boje ='" & SqlText(Trim(TextBoxX14.Text)) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                        If set_narmafzar.NoeMali <> 5 And dtab.Rows.Count > 0 Then
                                            Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK,
                                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            TextBoxX14.Focus()
                                            Exit Sub
                                        End If

                                    End If

                                    ' Group 8 with code_k 1 or 2; the block is skipped entirely
                                    ' when NoeMali is 5. Setting MaxLength to 10 only limits later
                                    ' typing; text already in the box is not shortened.
                                    If set_narmafzar.NoeMali <> 5 And code_g = 8 And (code_k = 1 Or code_k = 2) Then
                                        TextBoxX14.MaxLength = 10
                                        If Trim(TextBoxX14.Text) = "" Then
                                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK,
                                             MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            TextBoxX14.Focus()
                                            Exit Sub
                                        End If

                                        ' NoeMali is not 5 inside this block, so the test reduces
                                        ' to two cases: the first 3 characters differ from the
                                        ' parent's, or the numeric value equals the parent's. No
                                        ' minimum length applies, unlike the older-year rule. With
                                        ' parent 305, 305012 passes, 305 fails as equal, and
                                        ' 306012 fails on prefix.
                                        If set_narmafzar.NoeMali <> 5 And Mid(Dtab_Boje.Rows(0).Item(0).ToString, 1, 3) <> Mid(TextBoxX14.Text, 1, 3) Or Val(Dtab_Boje.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
                                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            TextBoxX14.Focus()
                                            Exit Sub
                                        End If

                                        ' Same sibling-uniqueness check as for group 7, refused
                                        ' whenever a clash is found.
                                        dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & code_g & "'  and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & SqlText(Trim(TextBoxX1.Text)) & "' and code_boje ='" & SqlText(Trim(TextBoxX14.Text)) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                        If dtab.Rows.Count > 0 Then
                                            Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK,
                                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            TextBoxX14.Focus()
                                            Exit Sub
                                        End If

                                    End If

                                    ' Group 8 with code_k 3 enters this block whatever NoeMali is,
                                    ' and the empty-code check always applies. For NoeMali 5, only
                                    ' the format message and the uniqueness refusal are
                                    ' suppressed.
                                    If code_g = 8 And code_k = 3 Then
                                        TextBoxX14.MaxLength = 10
                                        If Trim(TextBoxX14.Text) = "" Then
                                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK,
                                             MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            TextBoxX14.Focus()
                                            Exit Sub
                                        End If
                                        ' The entry needs at least 10 characters, its first 4 must
                                        ' match the parent's first 4, and its value must differ
                                        ' from the parent's. With parent 1234, 1234000501 passes
                                        ' and the 9-character 123400050 fails on length.
                                        If Len(TextBoxX14.Text) < 10 Or (Mid(Dtab_Boje.Rows(0).Item(0).ToString, 1, 4) <> Mid(TextBoxX14.Text, 1, 4) Or Val(Dtab_Boje.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text)) Then
                                            If set_narmafzar.NoeMali <> 5 Then
                                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK,
                                                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                TextBoxX14.Focus()
                                                Exit Sub
                                            End If
                                        End If

                                        dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & code_g & "'  and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & SqlText(Trim(TextBoxX1.Text)) & "' and code_boje ='" & SqlText(Trim(TextBoxX14.Text)) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                        If set_narmafzar.NoeMali <> 5 And dtab.Rows.Count > 0 Then
                                            Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK,
                                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            TextBoxX14.Focus()
                                            Exit Sub
                                        End If
                                    End If

                                End If
                            End If

                            dtab = objDbfunctions.FunQry("SELECT code_boje from tafsili_hasab2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "' and code_t2 ='" & Val(TextBoxX1.Text) & "'  and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                            ' Checks payroll tables for rows that name the parent with code_t2 0.
                            ' Most tables use code_k..code_t2. p_shobe uses code_t2hp for the last
                            ' level. p_ep_hasab is searched twice: through its *hp columns and
                            ' through its *alalhasabh columns. Each select returns a different
                            ' literal, but only whether any row comes back decides the outcome.
                            Dim Str_proj As String = ""

                            Str_proj = Str_proj & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            Str_proj = Str_proj & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            Str_proj = Str_proj & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            Str_proj = Str_proj & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            Str_proj = Str_proj & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            Str_proj = Str_proj & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            Str_proj = Str_proj & "  union select '7' from p_shobe where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2hp =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            Str_proj = Str_proj & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "' and code_ghp='" & code_g & "' and code_mhp='" & code_m & "' and code_thp='" & code_t & "' and  code_t2hp =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            Str_proj = Str_proj & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "' and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "' and code_talalhasabh='" & code_t & "' and  code_t2alalhasabh =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            Dim dtabb As New DataTable

                            dtabb = objDbfunctions.FunQry(Str_proj, ClsFunction.DataType.DataTable)

                            If dtabb.Rows.Count > 0 Then

                                ' The message shows the typed code, although the lookup was made
                                ' on the parent.
                                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK,
                                      MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                TextBoxX1.Focus()
                                Exit Sub

                            Else

                                ' Nothing is written until the user answers Yes. Answering No
                                ' leaves both the database and the form unchanged.
                                If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Question, MessageBoxDefaultButton.Button1,
                                       MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                    sabt_mode = 255

                                    ' code_t2 keeps the numeric form of the typed code for the
                                    ' boje inserts, while tafsili_hasab2 and moshakhasat_bank
                                    ' receive the trimmed text. An entry of 0012 is therefore
                                    ' stored as 12 in boje and as 0012 in tafsili_hasab2. Val
                                    ' stops at the first non-numeric character, so 12a becomes 12.
                                    code_t2 = Val(TextBoxX1.Text)

                                    ' dtSal lists years in column 0, read with Val. On each pass
                                    ' the code decides whether the account belongs in that year
                                    ' and inserts or updates it there. It then applies Sagf,
                                    ' NoeEtebar and NoeMasraf, which reach only the current year's
                                    ' row.
                                    For k As Integer = 0 To dtSal.Rows.Count - 1

                                        ' A dtSal row qualifies in two ways. For groups 7 and 8
                                        ' it must be the current id_salmali, so those accounts are
                                        ' written for one year only. Every other group is written
                                        ' for every listed year. VB's And binds tighter than Or,
                                        ' which is what gives this grouping. When
                                        ' set_data.DatabaseName is FENSAROAll_BELROTRA, a year
                                        ' also needs DatabaseName to equal that name and its own
                                        ' value to be above 10.
                                        If ((code_g = 7 Or code_g = 8) And id_salmali = Val(dtSal.Rows(k).Item(0).ToString) Or (code_g <> 7 And code_g <> 8)) And (Not (set_data.DatabaseName = "FENSAROAll_BELROTRA") Or (DatabaseName = "FENSAROAll_BELROTRA") And Val(dtSal.Rows(k).Item(0).ToString) > 10) Then

                                            ' Per-year existence test on the numeric code. With no
                                            ' row, the account is inserted, plus a boje row for
                                            ' groups 7 and 8. With a row, the account is updated
                                            ' and the budget code is propagated.
                                            dtab = objDbfunctions.FunQry("SELECT code_boje from tafsili_hasab2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "' and code_t2 ='" & Val(TextBoxX1.Text) & "'  and salmali=" & Val(dtSal.Rows(k).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                            If dtab.Rows.Count < 1 Then

                                                Dim cmd As New SqlClient.SqlCommand
                                                ' Each command gets its connection from
                                                ' ClsFunction.setcon and runs on its own. Rows
                                                ' written before an error stay written.
                                                cmd.Connection = ClsFunction.setcon()
                                                cmd.CommandText = "insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)" _
                             & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                                                ' @salmali takes the dtSal year being processed, not
                                                ' id_salmali, so the same account is created in each
                                                ' qualifying year.
                                                cmd.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(k).Item(0).ToString))
                                                cmd.Parameters.AddWithValue("@code_g", code_g)
                                                cmd.Parameters.AddWithValue("@code_k", code_k)
                                                cmd.Parameters.AddWithValue("@code_m", code_m)
                                                cmd.Parameters.AddWithValue("@code_t", code_t)
                                                cmd.Parameters.AddWithValue("@code_t2", Trim(TextBoxX1.Text))
                                                ' The Arabic letter yeh is replaced by the Persian
                                                ' yeh so stored names use one form of the letter.
                                                ' The update path does the same.
                                                cmd.Parameters.AddWithValue("@name_t2", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                                cmd.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                                                cmd.Parameters.AddWithValue("@m_h", 0)

                                                cmd.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                                                cmd.Parameters.AddWithValue("@code_a", code_a)
                                                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                                                cmd.Parameters.AddWithValue("@code_b", code_b)
                                                cmd.Parameters.AddWithValue("@code_da", code_da)
                                                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                                                ' code_h holds the budget code for groups 7 and 8,
                                                ' except when NoeVorod is 1 or NoeMali is 4, -1 or
                                                ' 3. In every other case it is the result of
                                                ' code_hasab on the parent codes and the typed code.
                                                ' The update path repeats this rule.
                                                If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 Then
                                                    If code_g = 7 Or code_g = 8 Then
                                                        cmd.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                                    Else
                                                        cmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                                                    End If
                                                Else
                                                    cmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                                                End If
                                                cmd.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                                ' code_boje always receives the typed budget code,
                                                ' for every group.
                                                cmd.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))

                                                ' A failed insert shows the database message and
                                                ' leaves the method. Years already handled keep
                                                ' their rows; later years and the refresh calls
                                                ' after the loop are skipped.
                                                Try
                                                    cmd.ExecuteNonQuery()
                                                Catch ex As Exception
                                                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK,
                                                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                End Try

                                                ' Groups 7 and 8 also get a boje row for the year,
                                                ' with zero mab_m, mab_af and mab_ka and the budget
                                                ' code as code_h. An exception from this insert is
                                                ' caught and discarded, and the loop carries on.
                                                If (code_g = 7 Or code_g = 8) Then
                                                    Dim cmd1 As New SqlClient.SqlCommand
                                                    cmd1.Connection = ClsFunction.setcon()
                                                    cmd1.CommandText = "insert into boje(salmali,code_g,code_k,code_m,code_t,code_t2,mab_m,mab_af,mab_ka,code_h,code_a,code_sh,code_b,code_da,code_dy)" _
                             & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@mab_m,@mab_af,@mab_ka,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                                                    cmd1.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(k).Item(0).ToString))
                                                    cmd1.Parameters.AddWithValue("@code_g", code_g)
                                                    cmd1.Parameters.AddWithValue("@code_k", code_k)
                                                    cmd1.Parameters.AddWithValue("@code_m", code_m)
                                                    cmd1.Parameters.AddWithValue("@code_t", code_t)
                                                    cmd1.Parameters.AddWithValue("@code_t2", code_t2)
                                                    cmd1.Parameters.AddWithValue("@mab_m", 0)
                                                    cmd1.Parameters.AddWithValue("@mab_af", 0)
                                                    cmd1.Parameters.AddWithValue("@mab_ka", 0)
                                                    cmd1.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                                    cmd1.Parameters.AddWithValue("@code_a", code_a)
                                                    cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                                                    cmd1.Parameters.AddWithValue("@code_b", code_b)
                                                    cmd1.Parameters.AddWithValue("@code_da", code_da)
                                                    cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                                                    Try
                                                        cmd1.ExecuteNonQuery()
                                                    Catch ex As Exception

                                                    End Try
                                                End If

                                            Else


                                                ' For an account that already exists, groups 7 and 8
                                                ' get a boje row only if that year has none, so
                                                ' repeated saves do not add a second one.
                                                If (code_g = 7 Or code_g = 8) Then
                                                    Dim dtab_boje As New DataTable
                                                    dtab_boje = objDbfunctions.FunQry(" select * from boje where salmali='" & Val(dtSal.Rows(k).Item(0).ToString) & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & SqlText(Trim(TextBoxX1.Text)) & "' and salmali=" & Val(dtSal.Rows(k).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

                                                    If dtab_boje.Rows.Count < 1 Then
                                                        Dim cmd_boje As New SqlClient.SqlCommand
                                                        cmd_boje.Connection = ClsFunction.setcon()
                                                        cmd_boje.CommandText = "insert into boje(salmali,code_g,code_k,code_m,code_t,code_t2,mab_m,mab_af,mab_ka,code_h,code_a,code_sh,code_b,code_da,code_dy)" _
                                                         & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@mab_m,@mab_af,@mab_ka,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                                                        cmd_boje.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(k).Item(0).ToString))
                                                        cmd_boje.Parameters.AddWithValue("@code_g", code_g)
                                                        cmd_boje.Parameters.AddWithValue("@code_k", code_k)
                                                        cmd_boje.Parameters.AddWithValue("@code_m", code_m)
                                                        cmd_boje.Parameters.AddWithValue("@code_t", code_t)
                                                        cmd_boje.Parameters.AddWithValue("@code_t2", code_t2)
                                                        cmd_boje.Parameters.AddWithValue("@mab_m", 0)
                                                        cmd_boje.Parameters.AddWithValue("@mab_af", 0)
                                                        cmd_boje.Parameters.AddWithValue("@mab_ka", 0)
                                                        cmd_boje.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                                        cmd_boje.Parameters.AddWithValue("@code_a", code_a)
                                                        cmd_boje.Parameters.AddWithValue("@code_sh", code_sh)
                                                        cmd_boje.Parameters.AddWithValue("@code_b", code_b)
                                                        cmd_boje.Parameters.AddWithValue("@code_da", code_da)
                                                        cmd_boje.Parameters.AddWithValue("@code_dy", code_dy)
                                                        Try
                                                            cmd_boje.ExecuteNonQuery()

                                                        Catch ex As Exception

                                                        End Try
                                                    End If

                                                End If
                                                ' Rewrites the editable columns of the existing row:
                                                ' name_t2, sharh, g_fahal, maheat_h, code_boje and
                                                ' code_h. The key columns stay as they are. The row
                                                ' is matched on the typed code as text through
                                                ' @code_t2_where.
                                                Dim cmdd As New SqlClient.SqlCommand
                                                cmdd.Connection = ClsFunction.setcon()
                                                cmdd.CommandText = " update tafsili_hasab2 set name_t2=@name_t2, sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_boje=@code_boje,code_h=@code_h where salmali='" & Val(dtSal.Rows(k).Item(0).ToString) & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2=@code_t2_where and salmali=" & Val(dtSal.Rows(k).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                                                cmdd.CommandType = CommandType.Text

                                                cmdd.Parameters.AddWithValue("@code_t2_where", Trim(TextBoxX1.Text))
                                                cmdd.Parameters.AddWithValue("@name_t2", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                                cmdd.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                                cmdd.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))

                                                cmdd.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                                                cmdd.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                                                If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 Then
                                                    If code_g = 7 Or code_g = 8 Then
                                                        cmdd.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                                    Else
                                                        cmdd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                                                    End If
                                                Else
                                                    cmdd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                                                End If
                                                cmdd.ExecuteNonQuery()
                                                ' For groups 7 and 8, the budget code is copied into
                                                ' code_h of boje_kol rows with nonzero sum_mande. It
                                                ' is also copied into sanad2: as code_h and code_h_m
                                                ' where the account appears in the main columns, and
                                                ' as code_hd where it appears in the *d columns.
                                                ' Existing postings thus carry the code just saved.
                                                If (code_g = 7 Or code_g = 8) Then

                                                    objDbfunctions.FunQry("update boje_kol set code_h ='" & SqlText(Trim(TextBoxX14.Text)) & "'  where salmali='" & Val(dtSal.Rows(k).Item(0).ToString) & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & SqlText(Trim(TextBoxX1.Text)) & "' and salmali=" & Val(dtSal.Rows(k).Item(0).ToString) & "and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                                                    objDbfunctions.FunQry("update sanad2 set code_h ='" & SqlText(Trim(TextBoxX14.Text)) & "',code_h_m ='" & SqlText(Trim(TextBoxX14.Text)) & "'  where salmali='" & Val(dtSal.Rows(k).Item(0).ToString) & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2='" & SqlText(Trim(TextBoxX1.Text)) & "' and salmali=" & Val(dtSal.Rows(k).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                                    objDbfunctions.FunQry("update sanad2 set code_hd ='" & SqlText(Trim(TextBoxX14.Text)) & "' where salmali='" & Val(dtSal.Rows(k).Item(0).ToString) & "' and code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td ='" & code_t & "'  and  code_t2d='" & SqlText(Trim(TextBoxX1.Text)) & "' and salmali=" & Val(dtSal.Rows(k).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                                End If
                                                ' Refreshes the boje row's fahal flag from
                                                ' CheckBoxX7 (1 when checked, 0 otherwise) and its
                                                ' code_h. It uses the same NoeMali and NoeVorod
                                                ' condition that governs code_h. The outer test
                                                ' already requires group 7 or 8, so the inner If
                                                ' always takes the budget-code branch.
                                                If (code_g = 7 Or code_g = 8) And (Not (set_narmafzar.NoeMali = 4) And Not (set_narmafzar.NoeVorod = 1) And Not (set_narmafzar.NoeMali = -1) And Not (set_narmafzar.NoeMali = 3)) Then


                                                    Dim cmd2 As New SqlClient.SqlCommand
                                                    cmd2.Connection = ClsFunction.setcon()
                                                    cmd2.CommandText = " update boje set fahal=@fahal,code_h=@code_h where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "'  and code_t2=@code_t2_where and salmali=" & Val(dtSal.Rows(k).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                                                    cmd2.CommandType = CommandType.Text
                                                    cmd2.Parameters.AddWithValue("@code_t2_where", Trim(TextBoxX1.Text))
                                                    If CheckBoxX7.Checked Then
                                                        cmd2.Parameters.AddWithValue("@fahal", 1)
                                                    Else
                                                        cmd2.Parameters.AddWithValue("@fahal", 0)
                                                    End If

                                                    If code_g = 7 Or code_g = 8 Then
                                                        cmd2.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                                    Else
                                                        cmd2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                                                    End If


                                                    ' An error here is reported, but the loop continues
                                                    ' with the rest of the year's steps.
                                                    Try
                                                        cmd2.ExecuteNonQuery()
                                                    Catch ex As Exception
                                                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK,
                                                            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                                                    End Try

                                                End If
                                            End If

                                            ' Bank details are saved only when t8, which supplies
                                            ' name_hesab, is nonblank, and this applies to new and
                                            ' existing accounts alike. The lookup chooses insert
                                            ' or update. Both branches share the detail parameters
                                            ' added after the If.
                                            If Trim(Form_tarif_hasab_Bank1.t8.Text) <> "" Then

                                                Dim cmd_mosha As New SqlClient.SqlCommand
                                                cmd_mosha.Connection = ClsFunction.setcon()
                                                Dim dtab_mosh As New DataTable

                                                ' The existence test compares unquoted numbers, with
                                                ' code_t2 set to Val of the typed code, while the
                                                ' insert stores the trimmed text. The update keys on
                                                ' the same year, parent codes, numeric code_t2 and
                                                ' qualifiers as this lookup.
                                                dtab_mosh = objDbfunctions.FunQry("select code_g from moshakhasat_bank where salmali=" & Val(dtSal.Rows(k).Item(0).ToString) & " and  code_g=" & code_g & " and code_k=" & code_k & " and code_t=" & code_t & " and code_m=" & code_m & " and code_t2=" & Val(TextBoxX1.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                                If dtab_mosh.Rows.Count < 1 Then
                                                    cmd_mosha.CommandText = "insert into moshakhasat_bank(salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek ,  code_a, code_sh, code_b, code_da, code_dy,ShSheba)" _
                                          & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_shobe,@shomare_hesab,@name_hesab,@noe_hasab,@format_chap_chek,@chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@ShSheba)"
                                                    cmd_mosha.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(k).Item(0).ToString))
                                                    cmd_mosha.Parameters.AddWithValue("@code_g", code_g)
                                                    cmd_mosha.Parameters.AddWithValue("@code_k", code_k)
                                                    cmd_mosha.Parameters.AddWithValue("@code_m", code_m)
                                                    cmd_mosha.Parameters.AddWithValue("@code_t", code_t)
                                                    cmd_mosha.Parameters.AddWithValue("@code_t2", Trim(TextBoxX1.Text))

                                                    cmd_mosha.Parameters.AddWithValue("@code_a", code_a)
                                                    cmd_mosha.Parameters.AddWithValue("@code_sh", code_sh)
                                                    cmd_mosha.Parameters.AddWithValue("@code_b", code_b)
                                                    cmd_mosha.Parameters.AddWithValue("@code_da", code_da)
                                                    cmd_mosha.Parameters.AddWithValue("@code_dy", code_dy)

                                                Else
                                                    cmd_mosha.CommandText = "update moshakhasat_bank set  code_shobe=@code_shobe, shomare_hesab=@shomare_hesab, name_hesab=@name_hesab, noe_hasab=@noe_hasab, format_chap_chek=@format_chap_chek, chek=@chek,ShSheba=@ShSheba where   salmali='" & Val(dtSal.Rows(k).Item(0).ToString) & "'  and   code_g=" & code_g & " and code_k=" & code_k & " and code_t=" & code_t & " and code_m=" & code_m & " and code_t2=" & Val(TextBoxX1.Text) & " " _
                                                        & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                                                End If
                                                ' Shared insert and update parameters. The branch
                                                ' code and the two combo indices go through Val. The
                                                ' account number, name and sheba text are trimmed.
                                                ' ch1's checked state is stored in chek.
                                                cmd_mosha.Parameters.AddWithValue("@code_shobe", Val(Form_tarif_hasab_Bank1.t3.Text))
                                                cmd_mosha.Parameters.AddWithValue("@shomare_hesab", Trim(Form_tarif_hasab_Bank1.t7.Text))
                                                cmd_mosha.Parameters.AddWithValue("@name_hesab", Trim(Form_tarif_hasab_Bank1.t8.Text))
                                                cmd_mosha.Parameters.AddWithValue("@noe_hasab", Val(Form_tarif_hasab_Bank1.c1.SelectedIndex))
                                                cmd_mosha.Parameters.AddWithValue("@format_chap_chek", Val(Form_tarif_hasab_Bank1.c2.SelectedIndex))
                                                Dim ch1 As Boolean = Form_tarif_hasab_Bank1.ch1.Checked
                                                cmd_mosha.Parameters.AddWithValue("@chek", ch1)

                                                cmd_mosha.Parameters.AddWithValue("@ShSheba", Trim(Form_tarif_hasab_Bank1.TShSheba.Text))
                                                ' sabt_tanzimatfish runs only after the bank row is
                                                ' written. On failure the message is shown and the
                                                ' loop moves on.
                                                Try
                                                    cmd_mosha.ExecuteNonQuery()

                                                    sabt_tanzimatfish()
                                                Catch ex As Exception
                                                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK,
                                                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                                                End Try

                                            End If


                                        End If

                                        ' Sagf is written for every dtSal row, whether or not it
                                        ' qualified above. The WHERE requires salmali to equal
                                        ' both that row's year and id_salmali, so only the current
                                        ' year's account changes. The amount has Latin and Arabic
                                        ' commas removed before Val, so 1,250,000 becomes 1250000.
                                        ' With CheckBox1 checked, the code_a..code_dy filter is
                                        ' dropped and the matching account under every qualifier
                                        ' set receives the value.
                                        If CheckBox1.Checked = False Then
                                            objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(k).Item(0).ToString) & "'  and code_t2='" & SqlText(TextBoxX1.Text) & "'  and code_t='" & code_t & "'  and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                                        Else
                                            objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(k).Item(0).ToString) & "'  and code_t2='" & SqlText(TextBoxX1.Text) & "'  and code_t='" & code_t & "'  and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "'  ", ClsFunction.DataType.DataTable)
                                        End If


                                        ' NoeEtebar and NoeMasraf store the selected indices of
                                        ' ComboBoxEx4 and ComboBoxEx5, which are -1 when nothing
                                        ' is selected. The same current-year-only restriction
                                        ' applies.
                                        objDbfunctions.FunQry(" update tafsili_hasab2 set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "'    where   salmali='" & Val(dtSal.Rows(k).Item(0).ToString) & "'  and  code_t2='" & SqlText(TextBoxX1.Text) & "'  and code_t='" & code_t & "'  and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

                                    Next

                                    ' These run once after all years are processed. They are
                                    ' reached only after a Yes answer, and only if no failed
                                    ' account insert ended the method early.
                                    sabt_Kala()
                                    db_tafsli2_show()
                                    reset_tafsili2()
                                End If

                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes so typed text can sit inside a quoted SQL literal, and returns an
    ''' empty string for Nothing. For a'b the result is a''b. It is Shared and reads no form state.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
#End Region

End Class
