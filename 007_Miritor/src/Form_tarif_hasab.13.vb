' Validates and saves a detail account row in tafsili_hasab under the parent account held in the
' form's code_g, code_k and code_m fields, further scoped by code_a, code_sh, code_b, code_da and
' code_dy. sabt_tSh runs a fixed chain of guards: required fields, name uniqueness, parent usage
' and state, budget-code format, and use in payroll tables. Any failing guard shows an error and
' returns before anything is written. After the user confirms, it inserts one row per year row in
' dtSal, or updates that row if the insert throws. It then writes optional bank details, the
' ceiling and the credit and spend types, and finally refreshes and resets the form through
' db_tafsli_show and reset_tafsili.
Imports Chekad.set_data
Imports Janus.Windows.GridEX
Imports System.Data.DataTable
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every guard below ends with Exit Sub, so their order decides which error the user sees
    ''' first. The method reads the shared form fields code_g, code_k, code_m, code_a, code_sh,
    ''' code_b, code_da, code_dy and id_salmali, and it reuses the shared dtab table for several
    ''' unrelated lookups.
    ''' </summary>
    Private Sub sabt_tSh()
        ' The detail code in TextBoxX1 is required. Trim means a value of only spaces counts as
        ' empty.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub

        End If
        ' The detail name in TextBoxX2 is required and is checked the same way as the code.
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub

        End If
        ' Looks for another detail code under the same parent, keys and year that already carries
        ' this name. "code_t <>" leaves out the row being edited, so saving an existing account
        ' with an unchanged name passes. The name clause goes through ClsFunction.toPersianSQL
        ' before it joins the WHERE text.
        dtab = objDbfunctions.FunQry("SELECT code_t  from tafsili_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and " & ClsFunction.toPersianSQL(" name_t =N'" & Trim(TextBoxX2.Text).Replace("'", "''") & "' ") & " and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' The first matching code, taken from column 0, is put into the message so the user can
        ' see which account already has the name.
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام حساب در کد " & Trim(dtab.Rows(0)(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        End If
        ' A parent must be chosen. code_g and code_k must be at least 1, but code_m may be 0.
        ' TextBoxX7 must also hold text.
        If code_g < 1 Or code_k < 1 Or code_m < 0 Or Trim(TextBoxX7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' These tables are declared once and reassigned by several later blocks, so each block
        ' must fill a table before it reads that table's Rows.
        Dim dtab11, dtab12, dtab13, dtab14, dtab18 As System.Data.DataTable
        If CheckBoxX7.Checked = True Then
            dtab18 = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'   and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            dtab11 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            dtab12 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            dtab13 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab18.Rows.Count > 0 Or dtab11.Rows.Count > 0 Or dtab12.Rows.Count > 0 Or dtab13.Rows.Count > 0 Then
            End If

        End If
        ' Finds whether the parent itself has been used, meaning rows recorded against it with
        ' code_t 0, in budget balances, income tables, voucher lines or cheque books.
        Dim sqlquery As String
        sqlquery = ""
        ' The boje_kol query only counts rows whose sum_mande is not zero, so a balance row that
        ' has fallen back to zero does not block the save.
        sqlquery += "select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='0' and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
        ' The UNION branches return constant columns because only the total row count is checked.
        ' UNION also removes duplicate rows, which is harmless here.
        sqlquery += " union select '1' as a from daryaft_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'and code_m_daramad='" & code_m & "' and code_t_daramad='0'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
        sqlquery += " union select '2' as a from daramad_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'and code_m_daramad='" & code_m & "' and code_t_daramad='0'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
        dtab18 = objDbfunctions.FunQry(sqlquery, ClsFunction.DataType.DataTable)
        ' sanad2 is searched twice, first on code_k/code_g/code_m/code_t and then on the
        ' code_kd/code_gd/code_md/code_td columns, so a use on either column set is found.
        dtab11 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        dtab13 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        dtab14 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' A hit in any of the four tables stops the save with the message that the parent code has
        ' been used.
        If dtab18.Rows.Count > 0 Or dtab11.Rows.Count > 0 Or dtab13.Rows.Count > 0 Or dtab14.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب معین استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' A parent flagged with noe_vabaste = '1' for this year cannot take a detail account, so
        ' the save stops here.
        dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "'and code_k ='" & code_k & "' and salmali=" & Trim(id_salmali.ToString) & "and noe_vabaste='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای حساب معین فوق حساب وابسته تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' A parent whose g_fahal is 1 for this year is rejected with the message that it has been
        ' deactivated.
        dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "'and code_k ='" & code_k & "' and salmali=" & Trim(id_salmali.ToString) & "and g_fahal=1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حساب معین فوق غیر فعال شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Counts the detail accounts that already exist under the parent for this year.
        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'  and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' This check only applies to the first detail account. If the parent has no detail rows
        ' yet and sanad2 already holds lines for it, a new level cannot be put under it. This
        ' sanad2 query does not filter by year.
        If dtab.Rows.Count < 1 Then
            dtab = objDbfunctions.FunQry("SELECT code_m from sanad2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حساب معین فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        ' dtسal holds the parent's code_boje. The budget-code checks below compare against its
        ' first row, either by prefix or by whole value.
        Dim dtسal As New DataTable
        dtسal = objDbfunctions.FunQry(" SELECT code_boje  from moein_hasab  where  salmali='" & id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'   and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' With salsalmali() at 1399 or more and NoeMali set to 1, only a minimum length is
        ' checked, and only for groups 7 and 8. The Else branch is then skipped entirely. Length
        ' is taken on the untrimmed text.
        If salsalmali() >= 1399 And set_narmafzar.NoeMali = 1 Then
            ' Group 7 needs at least 6 characters. For example "12345" fails and "123456" passes.
            If code_g = 7 And TextBoxX14.Text.Length < 6 Then
                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            ElseIf code_g = 8 And code_k < 4 Then
                ' In group 8, code_k values 1 to 3 also need at least 6 characters.
                If TextBoxX14.Text.Length < 6 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub

                End If
            ElseIf code_g = 8 And code_k > 3 Then
                ' In group 8, code_k values above 3 need only 5 characters.
                If TextBoxX14.Text.Length < 5 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub

                End If

            End If
        Else
            ' This older scheme applies only when salsalmali() is below 1396 and NoeMali is not 2,
            ' 3, 4, 5 or -1. Within that scope only groups 7 and 8 need a budget code.
            If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 And set_narmafzar.NoeMali <> 2 And set_narmafzar.NoeMali <> 5 And salsalmali() < 1396 Then
                If code_g = 7 Or code_g = 8 Then
                    ' Within that scope a blank budget code is rejected before any format check.
                    If Trim(TextBoxX14.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If

                    If set_narmafzar.NoeMali <> 5 Then
                        If code_g = 7 Then
                            ' In group 7 the code must have at least 4 characters and must begin
                            ' with the parent's code_boje, compared on two characters. For
                            ' example, parent "12" with input "1205" passes the prefix test, and
                            ' input "1305" fails it.
                            If Len(TextBoxX14.Text) < 4 Or Trim(dtسal.Rows(0)(0).ToString) <> Mid(TextBoxX14.Text, 1, 2) Then
                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                TextBoxX14.Focus()
                                Exit Sub
                            End If

                            If set_narmafzar.NoeMali <> 5 Then
                                ' Characters 3 and 4 must not read as zero. With parent "12",
                                ' input "1200" gives Val("00") = 0 and is rejected, while "1205"
                                ' gives 5 and passes.
                                If Val(Mid(TextBoxX14.Text, 3, 2)) = 0 Then
                                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If

                    If set_narmafzar.NoeMali <> 5 Then
                        If code_g = 8 And (code_k = 1 Or code_k = 2) Then
                            ' In group 8 with code_k 1 or 2 the code needs at least 3 characters,
                            ' and its first character must equal the parent's code_boje. For
                            ' example, parent "3" accepts "307" but not "407".
                            If Len(TextBoxX14.Text) < 3 Or Trim(dtسal.Rows(0)(0).ToString) <> Mid(TextBoxX14.Text, 1, 1) Then
                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                TextBoxX14.Focus()
                                Exit Sub
                            End If

                            If set_narmafzar.NoeMali <> 5 Then
                                ' Characters 2 and 3 must not be zero. "307" gives Val("07") = 7
                                ' and passes, while "300" gives 0 and fails.
                                If Val(Mid(TextBoxX14.Text, 2, 2)) = 0 Then
                                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                    If code_g = 8 And code_k = 3 Then
                        If set_narmafzar.NoeMali <> 5 Then
                            ' In group 8 with code_k 3 the code needs at least 6 characters, and
                            ' its first three must equal the parent's code_boje. For example,
                            ' parent "305" with input "305012" passes.
                            If Len(TextBoxX14.Text) < 6 Or Trim(dtسal.Rows(0)(0).ToString) <> Mid(TextBoxX14.Text, 1, 3) Then
                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                TextBoxX14.Focus()
                                Exit Sub
                            End If
                        End If

                        If set_narmafzar.NoeMali <> 5 Then
                            ' Characters 4 to 6 must not be zero. "305012" gives 12 and passes,
                            ' while "305000" fails.
                            If Val(Mid(TextBoxX14.Text, 4, 3)) = 0 Then
                                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                TextBoxX14.Focus()
                                Exit Sub
                            End If
                        End If
                    End If
                    ' The budget code must not be in use by another detail code under the same
                    ' parent and year. "code_t <>" leaves out the current account, so keeping its
                    ' own code still passes.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "' and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                End If
            End If

            ' The newer scheme runs when salsalmali() is 1396 or more and NoeMali is not 2, 3, 4
            ' or -1. Unlike the older scheme, NoeMali 5 is allowed here, but for 5 only the
            ' empty-code and duplicate checks apply. Because this sits inside the Else, NoeMali 1
            ' from 1399 onward never reaches it.
            If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeMali <> 3 And set_narmafzar.NoeMali <> 2 And set_narmafzar.NoeMali <> -1 And salsalmali() >= 1396 Then
                ' Reloads the parent's code_boje for this year so that the comparisons below use
                ' that row.
                dtسal = objDbfunctions.FunQry(" SELECT code_boje  from moein_hasab  where  salmali='" & id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                If code_g = 7 Then
                    If set_narmafzar.NoeMali = 5 Then
                        ' MaxLength only limits further typing in the box. It does not shorten
                        ' text already entered, so the length tests below still see the full
                        ' value.
                        TextBoxX14.MaxLength = 5

                    Else
                        TextBoxX14.MaxLength = 4
                    End If

                    ' In group 7 the budget code is required under this scheme.
                    If Trim(TextBoxX14.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                    Dim nm As Double
                    ' Taking Mod 1000 and then Mod 100 leaves Val(text) Mod 100, so the check
                    ' below requires the last two digits to be 00.
                    nm = Val(TextBoxX14.Text) Mod 1000
                    If set_narmafzar.NoeMali <> 5 Then
                        ' Rejects a code that is shorter than 4, does not end in 00, starts with a
                        ' different first character than the parent's code, or equals the parent's
                        ' code as a number. For example, parent "2000" accepts "2100", but rejects
                        ' "2150" (remainder 50) and "2000" (same as the parent).
                        If Len(TextBoxX14.Text) < 4 Or nm Mod 100 <> 0 Or Mid(dtسal.Rows(0)(0).ToString, 1, 1) <> Mid(TextBoxX14.Text, 1, 1) Or Val(dtسal.Rows(0)(0).ToString) = Val(TextBoxX14.Text) Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If

                    End If
                    ' Applies the same per-parent, per-year uniqueness test as the older scheme,
                    ' again leaving out the current code_t.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "'  and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If

                End If
                ' In group 8 with code_k 1 or 2 the budget code is limited to 5 typed characters
                ' and is required.
                If code_g = 8 And (code_k = 1 Or code_k = 2) Then
                    TextBoxX14.MaxLength = 5
                    If Trim(TextBoxX14.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                    Dim nm As Double
                    ' nm is read from the third character to the end, so only the tail after the
                    ' first two characters must be a multiple of 100.
                    nm = Val(Mid(TextBoxX14.Text, 3))
                    If set_narmafzar.NoeMali <> 5 Then
                        ' For example, parent "31000" accepts "31200" because Mid from position 3
                        ' is "200" and 200 Mod 100 = 0. It rejects "31250", anything shorter than
                        ' 5 characters, a code with a different first character, and "31000"
                        ' itself.
                        If Len(TextBoxX14.Text) < 5 Or nm Mod 100 <> 0 Or Mid(dtسal.Rows(0)(0).ToString, 1, 1) <> Mid(TextBoxX14.Text, 1, 1) Or Val(dtسal.Rows(0)(0).ToString) = Val(TextBoxX14.Text) Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If
                    ' Checks that no other detail account under the same parent and year uses this
                    ' budget code.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "'  and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub

                    End If
                End If
                ' In group 8 with code_k 3 the budget code is again limited to 5 typed characters
                ' and is required.
                If code_g = 8 And code_k = 3 Then
                    TextBoxX14.MaxLength = 5
                    If Trim(TextBoxX14.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If

                    Dim nm As Integer = Val(Mid(TextBoxX14.Text, 3))
                    If set_narmafzar.NoeMali <> 5 Then
                        ' The first two characters of the input must equal the parent's 1st and
                        ' 3rd characters joined together. For example, parent "304" gives "34", so
                        ' "34010" passes, while "30010" fails. Length under 5, or a value equal to
                        ' the parent's, is also rejected.
                        If Len(TextBoxX14.Text) < 5 Or Mid(dtسal.Rows(0)(0).ToString, 1, 1) & Mid(dtسal.Rows(0)(0).ToString, 3, 1) <> Mid(TextBoxX14.Text, 1, 2) Or Val(dtسal.Rows(0)(0).ToString) = Val(TextBoxX14.Text) Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If
                    ' Runs the final uniqueness check for this branch. Groups other than 7 and 8
                    ' never reach a budget-code rule under this scheme.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "' and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX14.Focus()
                        Exit Sub

                    End If
                End If
            End If

        End If
        ' Reads the budget code stored for this detail account in the current year to see whether
        ' the user is changing it. The code is matched as a number through Val, not as the trimmed
        ' text.
        dtab = objDbfunctions.FunQry("SELECT code_boje from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'and code_t ='" & Val(TextBoxX1.Text) & "'  and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' This guard only applies to groups 7 and 8 and to an account that already exists. A new
        ' account skips it.
        If (code_g = 7 Or code_g = 8) And dtab.Rows.Count > 0 Then
            ' If the budget code is unchanged nothing is checked. If it has changed, the account
            ' must be unused everywhere listed below.
            If Trim(dtab.Rows(0)(0).ToString) <> Trim(TextBoxX14.Text) Then
                dtab18 = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                dtab11 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                dtab12 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                dtab13 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                ' Besides the balance, voucher and cheque tables, tafsili_hasab2 is checked too. A
                ' row there under this account's code also counts as use.
                dtab14 = objDbfunctions.FunQry("SELECT code_t  from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "'and code_m ='" & code_m & "' " & " and code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                ' Any hit in the five tables blocks changing the budget code of an account already
                ' in use. The message names the account code from TextBoxX1.
                If dtab18.Rows.Count > 0 Or dtab11.Rows.Count > 0 Or dtab12.Rows.Count > 0 Or dtab13.Rows.Count > 0 Or dtab14.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "کد حساب " + TextBoxX1.Text + " استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub

                End If
            End If
        End If
        ' Looks in nine payroll-related tables for the parent referenced with code_t 0. A hit
        ' means the parent is tied to payroll settings, so no detail level may be added.
        Dim sqlquery1 As String
        sqlquery1 = ""
        sqlquery1 += " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sqlquery1 += "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sqlquery1 += "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sqlquery1 += "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sqlquery1 += "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sqlquery1 += "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sqlquery1 += "  union select '7' from p_shobe where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        ' p_ep_hasab is searched twice on two different column sets, the *hp columns and the
        ' *alalhasabh columns, so either reference counts.
        sqlquery1 += "  union select '8' from p_ep_hasab where code_khp='" & code_k & "'and code_ghp='" & code_g & "'and code_mhp='" & code_m & "'and  code_thp =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sqlquery1 += "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "'and code_galalhasabh='" & code_g & "'and code_malalhasabh='" & code_m & "'and  code_talalhasabh =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        Dim t As New DataTable
        t = objDbfunctions.FunQry(sqlquery1, ClsFunction.DataType.DataTable)
        ' Any row at all blocks the save. Focus returns to the code box, and the message says the
        ' code is used in the payroll system.
        If t.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " + TextBoxX1.Text + " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If


        ' Nothing is written until the user answers Yes. Every guard above runs before this
        ' prompt, so a No leaves the database untouched.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            sabt_mode = 255
            ' code_t is set before the loop because code_hasab(...) below reads it when building
            ' code_h for each year.
            code_t = Val(TextBoxX1.Text)
            ' Each dtSal row yields one target year, taken from column 0 as salmali. An insert is
            ' tried for each row that passes the filter below.
            For I As Integer = 0 To dtSal.Rows.Count - 1
                ' In VB And binds tighter than Or. For groups 7 and 8, only the dtSal row whose
                ' value equals id_salmali is written, while other groups write every row. When
                ' DatabaseName equals that one specific name, only rows whose value is above 10
                ' are written.
                If ((code_g = 7 Or code_g = 8) And id_salmali = Val(dtSal.Rows(I)(0).ToString) Or code_g <> 7 And code_g <> 8) And (set_data.DatabaseName <> "CHEKADAll_BELROTRA" Or (set_data.DatabaseName = "CHEKADAll_BELROTRA" And Val(dtSal.Rows(I)(0).ToString) > 10)) Then
                    Dim cmd5 As New SqlClient.SqlCommand
                    cmd5.Connection = ClsFunction.setcon()
                    ' Parameters are bound by name, so their order in the collection does not have
                    ' to follow the column list.
                    cmd5.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                    cmd5.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(I)(0).ToString))
                    cmd5.Parameters.AddWithValue("@code_g", code_g)
                    cmd5.Parameters.AddWithValue("@code_k", code_k)
                    cmd5.Parameters.AddWithValue("@code_m", code_m)
                    cmd5.Parameters.AddWithValue("@code_t", Trim(TextBoxX1.Text))
                    ' Replaces the Arabic yeh with the Persian yeh so that names stay consistent
                    ' in storage.
                    cmd5.Parameters.AddWithValue("@name_t", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                    cmd5.Parameters.AddWithValue("@g_fahal", (Val(CheckBoxX7.Checked)))
                    cmd5.Parameters.AddWithValue("@m_h", 0)
                    cmd5.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                    cmd5.Parameters.AddWithValue("@code_a", code_a)
                    cmd5.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd5.Parameters.AddWithValue("@code_b", code_b)
                    cmd5.Parameters.AddWithValue("@code_da", code_da)
                    cmd5.Parameters.AddWithValue("@code_dy", code_dy)
                    ' The budget code becomes code_h only when NoeMali is not 3, 4 or -1 and the
                    ' group is 7 or 8. Every other case stores the value returned by code_hasab
                    ' with the fifth argument set to 0.
                    If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 Then
                        If code_g = 7 Or code_g = 8 Then
                            cmd5.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                        Else
                            cmd5.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                        End If
                    Else
                        cmd5.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                    End If

                    cmd5.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                    cmd5.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                    ' Any error while opening the shared con is discarded, so a connection problem
                    ' shows up only when the command runs.
                    Try
                        If con.State = ConnectionState.Closed Then con.Open()
                    Catch ex As Exception


                    End Try
                    ' The insert is tried first. Any exception, not only a duplicate key, sends
                    ' control to the update below for the same year and keys.
                    Try

                        cmd5.ExecuteNonQuery()
                    Catch ex As Exception
                        Dim cmd2 As New SqlClient.SqlCommand
                        cmd2.Connection = ClsFunction.setcon()

                        ' The update changes the descriptive columns of the existing row and keeps
                        ' its key values. The year comes from the current dtSal row, not from
                        ' id_salmali.
                        cmd2.CommandText = " update tafsili_hasab set name_t=@name_t,sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_boje=@code_boje,code_h=@code_h where salmali='" & Val(dtSal.Rows(I)(0).ToString) & "'and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                        cmd2.CommandType = CommandType.Text
                        cmd2.Parameters.AddWithValue("@name_t", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                        cmd2.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                        cmd2.Parameters.AddWithValue("@g_fahal", (Val(CheckBoxX7.Checked)))
                        cmd2.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                        cmd2.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                        If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 Then
                            If code_g = 7 Or code_g = 8 Then
                                cmd2.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                            Else
                                cmd2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                            End If
                        Else
                            cmd2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                        End If

                        Try
                            If con.State = ConnectionState.Closed Then con.Open()
                        Catch ex2 As Exception


                        End Try
                        ' No handler surrounds this call, so an error in the update ends sabt_tSh,
                        ' and any later years and the steps after the loop do not run.
                        cmd2.ExecuteNonQuery()


                        ' For groups 7 and 8, and when NoeMali is not 3, 4 or -1, the existing
                        ' cmd2 is reused to copy the active flag into the boje rows for this
                        ' account and year.
                        If code_g = 7 Or code_g = 8 Then
                            If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeMali <> -1 And set_narmafzar.NoeMali <> 3 Then
                                cmd2.CommandText = " update boje set fahal=@fahal where salmali='" & Val(dtSal.Rows(I)(0).ToString) & "'and code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                                cmd2.CommandType = CommandType.Text

                                ' fahal is written as 1 when CheckBoxX7 is checked and 0
                                ' otherwise.
                                If CheckBoxX7.Checked Then
                                    cmd2.Parameters.AddWithValue("@fahal", 1)
                                Else
                                    cmd2.Parameters.AddWithValue("@fahal", 0)

                                End If
                                Try
                                    If con.State = ConnectionState.Closed Then con.Open()
                                Catch ex2 As Exception


                                End Try
                                ' A failure here is shown to the user, and the loop then goes on
                                ' to the bank details and the next year.
                                Try
                                    cmd2.ExecuteNonQuery()

                                Catch ex3 As Exception
                                    Pmsgbox.ShowMessage(1, ex3.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End Try
                            End If
                        End If
                    End Try

                    ' Bank details are read from the Form_tarif_hasab_Bank instance. They are
                    ' saved only when its account-name box t8 holds text.
                    If Trim(Form_tarif_hasab_Bank.t8.Text) <> "" Then
                        Dim cmd6 As New SqlClient.SqlCommand
                        cmd6.Connection = ClsFunction.setcon()
                        Dim dtab8 As New DataTable
                        ' Deleting first means each year keeps at most one bank record per
                        ' account. This delete matches only year, group, code_k, code_m and
                        ' code_t, not code_a through code_dy.
                        objDbfunctions.FunQry("delete from moshakhasat_bank where salmali=" & Val(dtSal.Rows(I)(0).ToString) & " and  code_g=" & code_g & " and code_k=" & code_k & "  and code_m=" & code_m & " and code_t=" & Val(TextBoxX1.Text) & " ", ClsFunction.DataType.DataTable)
                        cmd6.CommandText = "insert into moshakhasat_bank(salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_shobe,@shomare_hesab,@name_hesab,@noe_hasab,@format_chap_chek,@chek)"
                        cmd6.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(I)(0).ToString))
                        cmd6.Parameters.AddWithValue("@code_g", code_g)
                        cmd6.Parameters.AddWithValue("@code_k", code_k)
                        cmd6.Parameters.AddWithValue("@code_m", code_m)
                        cmd6.Parameters.AddWithValue("@code_t", Trim(TextBoxX1.Text))
                        ' code_t2 is always 0 here. The branch code comes from t3 through Val, the
                        ' account number from t7, and the name from t8.
                        cmd6.Parameters.AddWithValue("@code_t2", 0)
                        cmd6.Parameters.AddWithValue("@code_shobe", Val(Form_tarif_hasab_Bank.t3.Text))
                        cmd6.Parameters.AddWithValue("@shomare_hesab", Trim(Form_tarif_hasab_Bank.t7.Text))
                        cmd6.Parameters.AddWithValue("@name_hesab", Trim(Form_tarif_hasab_Bank.t8.Text))
                        ' noe_hasab and format_chap_chek store the combo boxes' SelectedIndex,
                        ' which is -1 when nothing is selected.
                        cmd6.Parameters.AddWithValue("@noe_hasab", Val(Form_tarif_hasab_Bank.c1.SelectedIndex))
                        cmd6.Parameters.AddWithValue("@format_chap_chek", Val(Form_tarif_hasab_Bank.c2.SelectedIndex))
                        Dim chek = Form_tarif_hasab_Bank.ch1.Checked
                        cmd6.Parameters.AddWithValue("@chek", chek)

                        Try
                            If con.State = ConnectionState.Closed Then con.Open()

                        Catch ex As Exception


                        End Try


                        ' sabt_tanzimatfish runs after each successful bank insert, so it can run
                        ' once for every year written. If the insert fails, it is skipped and the
                        ' error is shown.
                        Try
                            cmd6.ExecuteNonQuery()
                            sabt_tanzimatfish()
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End Try
                    End If

                End If

            Next

            ' The ceiling (Sagf) is written only for the current id_salmali, not for every year in
            ' the loop. Both ASCII commas and Arabic commas are removed before Val, so "1,250,000"
            ' is stored as 1250000.
            If (CheckBox1.Checked = False) Then
                ' With CheckBox1 unchecked, the update is limited to this account's code_a,
                ' code_sh, code_b, code_da and code_dy, in both tafsili_hasab and tafsili_hasab2.
                objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_chekad1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t='" & TextBoxX1.Text.Replace("'", "''") & "' and code_m='" & code_m & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_chekad1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t='" & TextBoxX1.Text.Replace("'", "''") & "' and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            Else
                ' With CheckBox1 checked, those five keys are left out, so every row with this
                ' group, code_k, code_m, code_t and year gets the same ceiling.
                objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_chekad1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t='" & TextBoxX1.Text.Replace("'", "''") & "' and code_m='" & code_m & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_chekad1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t='" & TextBoxX1.Text.Replace("'", "''") & "' and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "'  ", ClsFunction.DataType.DataTable)
            End If

            ' The credit type (NoeEtebar) and spend type (NoeMasraf) are stored as combo indexes,
            ' so -1 is written when nothing is chosen. Like the ceiling, they are written only for
            ' the current year.
            objDbfunctions.FunQry(" update tafsili_hasab set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "'    where code_t='" & TextBoxX1.Text.Replace("'", "''") & "' and code_m='" & code_m & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            ' db_tafsli_show runs before reset_tafsili. Both run only after a confirmed save that
            ' reached this point.
            db_tafsli_show()
            reset_tafsili()

        End If
    End Sub
End Class
