' Validates and saves a second-level detail account, a tafsili_hasab2 row, under the parent held
' in code_g, code_k, code_m and code_t for the office keyed by set_data.code_a to code_dy.
' sabt_t2Deh runs nested checks in order: required text, parent selection, parent status, prior
' use of the parent, budget-code rules for groups 6 and 7, and payroll references. A failed check
' shows a message and ends the call. After the user confirms, it can copy the account into other
' dehyari rows, writes one row per fiscal year of dtSal, saves bank details, sets Sagf and
' refreshes the form.
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No value is returned. Each failed check shows a message through Pmsgbox and leaves by Exit
    ''' Sub or by falling through the nested Else blocks, so the database is touched only after the
    ''' final confirmation dialog is answered Yes.
    ''' </summary>
    Private Sub sabt_t2Deh()
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا")
            ' Focus goes back to the empty field so the user can correct it. The name check below
            ' is reached only when the code is present.
            TextBoxX1.Focus()
        ElseIf Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا")
            TextBoxX2.Focus()
        Else
            If CheckBoxX7.Checked = True Then
                Dim dtseltafsili As DataTable = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Dim dtseltafsili2 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and   code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Dim dtseltafsili_chek As DataTable = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Dim dtseltafsili2d As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td ='" & code_t & "'  and  code_t2d='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            End If
            ' code_g and code_k must be at least 1, while code_m and code_t may be 0, and
            ' TextBoxX11 must hold text. For example, a parent of 2/1/0/0 with its name shown
            ' passes. Every later query uses these four members as the parent key.
            If code_g < 1 Or code_k < 1 Or code_m < 0 Or code_t < 0 Or Trim(TextBoxX11.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا")
            Else
                ' A parent tafsili_hasab row with noe_vabaste = '1' cannot take second-level
                ' accounts. salmali is not filtered, so a matching row in any fiscal year blocks
                ' the save.
                dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "'and code_k ='" & code_k & "' and code_t ='" & code_t & "' and noe_vabaste='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "برای حساب  تفصیلی فوق حساب وابسته تعریف شده است", "خطا")
                Else


                    ' g_fahal = 1 on the parent's moein_hasab row, or on its tafsili_hasab row in
                    ' the next query, stops the save with the same message. Neither lookup is
                    ' limited to a fiscal year.
                    dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "'and code_k ='" & code_k & "' and g_fahal=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق غیر فعال شده است", "خطا")
                    Else

                        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "'and code_k ='" & code_k & "' and code_t ='" & code_t & "' and g_fahal=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dtab.Rows.Count > 0 Then
                            Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق غیر فعال شده است", "خطا")
                        Else
                            ' The prior-use test below runs only while the parent has no
                            ' tafsili_hasab2 children yet. Once one child exists, postings made
                            ' directly against the parent are no longer tested here.
                            dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            If dtab.Rows.Count < 1 Then
                                Dim qry As String = ""
                                ' UNION merges three lookups into one query, and only whether it
                                ' returns rows matters. Any sanad2 row for the parent, or any
                                ' daryaft_daramad or daramad_daramad row naming the parent with
                                ' code_t2_daramad '0', stops the save before the first child is
                                ' created.
                                qry &= " SELECT code_m  from sanad2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                                qry &= " union select '1' as a from daryaft_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'and code_m_daramad='" & code_m & "' and code_t_daramad='" & code_t & "'  and code_t2_daramad='0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                                qry &= " union select '2' as a from daramad_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'and code_m_daramad='" & code_m & "' and code_t_daramad='" & code_t & "'  and code_t2_daramad='0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                                dtab = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
                                If dtab.Rows.Count > 0 Then
                                    Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق استفاده شده است", "خطا")
                                    Exit Sub
                                End If
                            End If
                            Dim dt_code_boje As New DataTable
                            ' dt_code_boje holds the parent's budget code for the current fiscal year.
                            ' The group 6 and 7 checks below compare the entered code against its
                            ' first row.
                            dt_code_boje = objDbfunctions.FunQry(" SELECT code_boje  from tafsili_hasab  where  salmali='" & set_data.id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            ' Budget-code rules depend on code_g and code_k. Group 6, and group 7
                            ' with code_k 1, 2 or 3, each require TextBoxX14 to be filled. Each
                            ' then checks its format against the parent's code and its uniqueness
                            ' among siblings before anything is written.
                            If code_g = 6 Then
                                If Trim(TextBoxX14.Text) = "" Then
                                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا")
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                                ' Or does not short-circuit in VB, so dt_code_boje.Rows(0) is read even
                                ' when the length test already fails. The parent must therefore
                                ' have a tafsili_hasab row for the current fiscal year whenever
                                ' code_g is 6. Example with a parent budget code of "1203":
                                ' "12031" passes (length 5, prefix "12" matches, value differs),
                                ' "1203" fails because it equals the parent, and "1303" fails on
                                ' the prefix.
                                If Len(TextBoxX14.Text) < 4 Or Not (Mid(dt_code_boje.Rows(0).Item(0).ToString, 1, 2) = Mid(TextBoxX14.Text, 1, 2)) Or (Val(dt_code_boje.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text)) Then
                                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا")
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                                ' The uniqueness test excludes the account being saved (code_t2 <>
                                ' entered code), so saving an existing account again with its own
                                ' budget code passes. It looks only at siblings under the same
                                ' parent in the current fiscal year.
                                dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                If dtab.Rows.Count > 0 Then
                                    Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا")
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                            End If
                            ' Groups 7/1 and 7/2 share one rule set, and code_k 3 has its own
                            ' branch with a four-character prefix. Other code_k values in group 7
                            ' skip budget validation, but later steps still store TextBoxX14 as
                            ' both code_boje and code_h.
                            If code_g = 7 And (code_k = 1 Or code_k = 2) Then
                                ' MaxLength is assigned only when this branch runs. It governs
                                ' later typing, so the length test that follows enforces a minimum
                                ' rather than an exact length.
                                TextBoxX14.MaxLength = 5
                                If Trim(TextBoxX14.Text) = "" Then
                                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا")
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                                ' Groups 7/1 and 7/2 need at least 5 characters, and the first 3
                                ' must match the parent's budget code. Example with a parent of
                                ' "12030": "12035" passes, "12130" fails on the prefix, and
                                ' "12030" fails as equal. Or evaluates every operand here too, so
                                ' dt_code_boje must have a row.
                                If Len(TextBoxX14.Text) < 5 Or Not (Mid(dt_code_boje.Rows(0).Item(0).ToString, 1, 3) = Mid(TextBoxX14.Text, 1, 3)) Or (Val(dt_code_boje.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text)) Then
                                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا")
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                                ' This is the same sibling uniqueness test as in group 6, limited
                                ' to the current fiscal year and to other codes under the same
                                ' parent.
                                dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                If dtab.Rows.Count > 0 Then
                                    Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا")
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                            End If
                            If code_g = 7 And code_k = 3 Then
                                TextBoxX14.MaxLength = 5
                                If Trim(TextBoxX14.Text) = "" Then
                                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا")
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                                ' For 7/3 the first four characters must match the parent's code.
                                ' Example with a parent of "12030": "12031" passes, "12040" fails
                                ' because "1204" differs from "1203", and "1203" fails the length
                                ' test. Every Or operand is evaluated here too, so dt_code_boje
                                ' must have a row.
                                If Len(TextBoxX14.Text) < 5 Or Not (Mid(dt_code_boje.Rows(0).Item(0).ToString, 1, 4) = Mid(TextBoxX14.Text, 1, 4)) Or (Val(dt_code_boje.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text)) Then
                                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا")
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                                ' A sibling under the same parent and year that already holds this
                                ' budget code blocks the save, exactly as in the other two
                                ' branches.
                                dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                If dtab.Rows.Count > 0 Then
                                    Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا")
                                    TextBoxX14.Focus()
                                    Exit Sub
                                End If
                            End If
                            ' Looks up the account being saved by its numeric code; Val turns
                            ' "007" into 7 before it is quoted. A returned row means an existing
                            ' account is being edited. dtab keeps this result until the copy loop,
                            ' where its row count decides whether accounts outside groups 6 and 7
                            ' are copied, so no query may reassign dtab in between.
                            dtab = objDbfunctions.FunQry("SELECT code_boje from tafsili_hasab2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'and code_t ='" & code_t & "'and code_t2 ='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            ' In groups 6 and 7, the budget code of an existing account cannot be
                            ' changed once the account has been used in the current fiscal year.
                            ' Example: a stored "12031" with "12035" entered triggers the four
                            ' usage lookups, while entering "12031" again skips them.
                            If (code_g = 7 Or code_g = 6) And dtab.Rows.Count > 0 Then
                                If Not (Trim(dtab.Rows(0).Item(0).ToString) = Trim(TextBoxX14.Text)) Then
                                    ' Usage is searched in boje_kol rows with a nonzero sum_mande,
                                    ' in sanad2 on both the plain and the d-suffixed code columns,
                                    ' and in dasta_chek. All four lookups are filtered by the
                                    ' current salmali.
                                    Dim dtseltafsili As DataTable = objDbfunctions.FunQry("select code_h from boje_kol where  salmali='" & set_data.id_salmali & "'  and  code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                    Dim dtseltafsili2 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where  salmali='" & set_data.id_salmali & "'  and  code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and   code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                    Dim dtseltafsili_chek As DataTable = objDbfunctions.FunQry("select * from dasta_chek where  salmali='" & set_data.id_salmali & "'  and  code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                    Dim dtseltafsili2d As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where  salmali='" & set_data.id_salmali & "'  and  code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td ='" & code_t & "'  and  code_t2d='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                    ' Or evaluates all four counts, and a single row in any table
                                    ' is enough to refuse the change.
                                    If dtseltafsili.Rows.Count > 0 Or dtseltafsili2.Rows.Count > 0 Or dtseltafsili_chek.Rows.Count > 0 Or dtseltafsili2d.Rows.Count > 0 Then
                                        Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " استفاده شده است", "خطا")
                                        Exit Sub
                                    End If
                                End If
                            End If
                            Dim dtstrkol As String = ""
                            ' Collects payroll-table rows that point at the parent codes with a
                            ' zero second-level code. p_shobe and p_ep_hasab use their own column
                            ' names, and p_ep_hasab is searched twice through two column sets.
                            ' Unlike the earlier prior-use test, this one runs whether or not the
                            ' parent already has children.
                            dtstrkol &= " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                            dtstrkol &= "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                            dtstrkol &= "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

                            dtstrkol &= "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                            dtstrkol &= "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                            dtstrkol &= "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                            dtstrkol &= "  union select '7' from p_shobe where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2hp =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                            dtstrkol &= "  union select '8' from p_ep_hasab where code_khp='" & code_k & "'and code_ghp='" & code_g & "' and code_mhp='" & code_m & "' and code_thp='" & code_t & "' and  code_t2hp =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                            dtstrkol &= "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "'and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "' and code_talalhasabh='" & code_t & "' and  code_t2alalhasabh =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                            Dim dt_se As New DataTable
                            dt_se = objDbfunctions.FunQry(dtstrkol, ClsFunction.DataType.DataTable)
                            ' A hit stops the save before the confirmation dialog appears, and
                            ' focus returns to the code field.
                            If dt_se.Rows.Count > 0 Then
                                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا")
                                TextBoxX1.Focus()
                            Else
                                ' Nothing has been written before this point. Answering No leaves
                                ' the database and the form unchanged.
                                If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then
                                    Dim cmd As New SqlCommand
                                    cmd.Connection = ClsFunction.setcon()
                                    'عملیات کپی
                                    If Me.CheckBox1.Checked = True Then

                                        Dim dt As New DataTable
                                        Dim dtSalMali As New DataTable
                                        ' The correlated NOT EXISTS drops only the row whose five
                                        ' codes equal the current office, so dt lists every other
                                        ' dehyari row with sabt = '1'. Each of these is processed
                                        ' once per fiscal year found in sal_mali.
                                        dt = objDbfunctions.FunQry("select code_a,code_sh,code_b,code_da,code_dy from dehyari as a where sabt='1'  and not EXISTS (select code_dy from dehyari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy   )", ClsFunction.DataType.DataTable)
                                        If dt.Rows.Count > 0 Then
                                            For j As Integer = 0 To dt.Rows.Count - 1
                                                ' Fiscal years are read for each target from
                                                ' sal_mali, and a target with no years is skipped.
                                                dtSalMali = objDbfunctions.FunQry("select code from sal_mali where   code_a='" & dt.Rows(j).Item(0).ToString.Trim & "'  and code_sh='" & dt.Rows(j).Item(1).ToString.Trim & "' and code_b='" & dt.Rows(j).Item(2).ToString.Trim & "' and code_da='" & dt.Rows(j).Item(3).ToString.Trim & "' and code_dy='" & dt.Rows(j).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                                                If dtSalMali.Rows.Count > 0 Then
                                                    For k As Integer = 0 To dtSalMali.Rows.Count - 1
                                                        ' A copy is made only where the target office and
                                                        ' year already hold the parent tafsili_hasab row.
                                                        ' Otherwise control falls through to l2 and moves on
                                                        ' to the next year.
                                                        Dim dtmaxt2 As DataTable = objDbfunctions.FunQry("select salmali  from tafsili_hasab where salmali='" & Val(dtSalMali.Rows(k).Item(0).ToString) & "' and   code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and   code_a='" & dt.Rows(j).Item(0).ToString.Trim & "'  and code_sh='" & dt.Rows(j).Item(1).ToString.Trim & "' and code_b='" & dt.Rows(j).Item(2).ToString.Trim & "' and code_da='" & dt.Rows(j).Item(3).ToString.Trim & "' and code_dy='" & dt.Rows(j).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                                                        If dtmaxt2.Rows.Count > 0 Then
                                                            If code_g = 6 Or code_g = 7 Then
                                                                Dim dt4 As New DataTable
                                                                ' In groups 6 and 7, a target that already has a
                                                                ' child of this parent with the same budget code in
                                                                ' that year is skipped. This keeps the budget code
                                                                ' unique per parent and year in every copy.
                                                                dt4 = objDbfunctions.FunQry("select code_g from tafsili_hasab2  where code_boje='" & Trim(TextBoxX14.Text).Replace("'", "''") & "' and   salmali='" & Val(dtSalMali.Rows(k).Item(0).ToString) & "' and  code_g='" & code_g & "' and code_k='" & code_k & "'  and code_t='" & code_t & "'   and code_m='" & code_m & "'  and   code_a='" & dt.Rows(j).Item(0).ToString.Trim & "'  and code_sh='" & dt.Rows(j).Item(1).ToString.Trim & "' and code_b='" & dt.Rows(j).Item(2).ToString.Trim & "' and code_da='" & dt.Rows(j).Item(3).ToString.Trim & "' and code_dy='" & dt.Rows(j).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                                                                If dt4.Rows.Count > 0 Then

                                                                    GoTo l2
                                                                End If

                                                            End If

                                                            ' Outside groups 6 and 7, an account that already exists in this office is not copied
                                                            ' again.
                                                            If code_g <> 6 And code_g <> 7 And dtab.Rows.Count > 0 Then
                                                                GoTo l2
                                                            End If
                                                            ' Copies do not reuse the entered code. Each copy
                                                            ' gets one more than the highest code_t2 under the
                                                            ' parent in that office and year. Example: a
                                                            ' returned maximum of "4" yields 5, and empty
                                                            ' returned text gives Val 0 and therefore code 1.
                                                            Dim dtmaxt2a As String = objDbfunctions.FunQry(" select max(code_t2) as max from tafsili_hasab2 where  salmali=" & Val(dtSalMali.Rows(k).Item(0).ToString) & "  and code_a='" & dt.Rows(j).Item(0).ToString.Trim & "'  and code_sh='" & dt.Rows(j).Item(1).ToString.Trim & "' and code_b='" & dt.Rows(j).Item(2).ToString.Trim & "' and code_da='" & dt.Rows(j).Item(3).ToString.Trim & "' and code_dy='" & dt.Rows(j).Item(4).ToString.Trim & "' and  code_t=" & code_t & " and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString
                                                            Dim vals_t2 As Integer = 1 + Val(dtmaxt2a)
                                                            Dim cmd1 As New SqlCommand
                                                            cmd1.Connection = ClsFunction.setcon()
                                                            ' The copy takes the name, status, maheat_h,
                                                            ' description and budget code from the form, takes
                                                            ' the office codes from the target row, and sets m_h
                                                            ' to 0.
                                                            cmd1.CommandText = "insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"
                                                            cmd1.Parameters.AddWithValue("@salmali", Val(dtSalMali.Rows(k).Item(0).ToString))
                                                            cmd1.Parameters.AddWithValue("@code_g", code_g)
                                                            cmd1.Parameters.AddWithValue("@code_k", code_k)
                                                            cmd1.Parameters.AddWithValue("@code_m", code_m)
                                                            cmd1.Parameters.AddWithValue("@code_t", code_t)
                                                            cmd1.Parameters.AddWithValue("@code_t2", vals_t2)
                                                            ' Replaces the Arabic yeh with the Persian yeh so
                                                            ' that names are stored with one character form. The
                                                            ' main insert and the update below do the same.
                                                            cmd1.Parameters.AddWithValue("@name_t2", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                                            cmd1.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                                                            cmd1.Parameters.AddWithValue("@m_h", 0)
                                                            cmd1.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                                                            cmd1.Parameters.AddWithValue("@code_a", dt.Rows(j).Item(0).ToString.Trim)
                                                            cmd1.Parameters.AddWithValue("@code_sh", dt.Rows(j).Item(1).ToString.Trim)
                                                            cmd1.Parameters.AddWithValue("@code_b", dt.Rows(j).Item(2).ToString.Trim)
                                                            cmd1.Parameters.AddWithValue("@code_da", dt.Rows(j).Item(3).ToString.Trim)
                                                            cmd1.Parameters.AddWithValue("@code_dy", dt.Rows(j).Item(4).ToString.Trim)
                                                            If code_g = 6 Or code_g = 7 Then
                                                                cmd1.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                                            Else
                                                                ' Outside groups 6 and 7, code_h comes from
                                                                ' code_hasab with the copy's own number, so it
                                                                ' follows vals_t2 rather than the code typed in
                                                                ' TextBoxX1.
                                                                cmd1.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, vals_t2)))
                                                            End If
                                                            cmd1.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                                            cmd1.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))

                                                            cmd1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                                                            ' Any failure on a copy is swallowed and the loop
                                                            ' continues with no message. Some targets can
                                                            ' therefore end up without the account while the
                                                            ' rest of the save proceeds.
                                                            Try
                                                                cmd1.ExecuteNonQuery()
                                                                ' Sagf is set only on the copy for the current
                                                                ' fiscal year. cmd1 is reused, so its earlier
                                                                ' parameters still bind @salmali, @code_t2 and the
                                                                ' office codes in the WHERE clause, and only @Sagf
                                                                ' is added.
                                                                If Val(dtSalMali.Rows(k).Item(0).ToString) = set_data.id_salmali Then
                                                                    cmd1.CommandText = "update tafsili_hasab2 set Sagf=@Sagf where salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                                                                    ' The ceiling text is stripped of Latin and Arabic
                                                                    ' commas before Val, so "1,250,000" is stored as
                                                                    ' 1250000.
                                                                    cmd1.Parameters.AddWithValue("@Sagf", Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")))
                                                                    cmd1.ExecuteNonQuery()
                                                                End If

                                                            Catch ex As Exception
                                                            End Try
                                                        End If
' GoTo l2 lands here, at the end of the fiscal-year loop, to skip one year of one target without
' leaving the outer loop over targets.
l2:
                                                    Next
                                                End If

                                            Next
                                        End If
                                    End If
                                    ' dtSal supplies the fiscal years, and column 0 of each row is
                                    ' read as the year id written to salmali.
                                    For i As Integer = 0 To dtSal.Rows.Count - 1
                                        ' In groups 6 and 7 the account is written only for the
                                        ' row matching the current fiscal year, because budget
                                        ' codes are validated per year above. In every other
                                        ' group, one row is written for each entry of dtSal.
                                        If ((code_g = 6 Or code_g = 7) And (set_data.id_salmali = Val(dtSal.Rows(i).Item(0).ToString))) Or (Not (code_g = 6) And Not (code_g = 7)) Then
                                            Dim cmd1 As New SqlCommand
                                            cmd1.Connection = ClsFunction.setcon()
                                            cmd1.CommandText = "insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"
                                            cmd1.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(i).Item(0).ToString))
                                            cmd1.Parameters.AddWithValue("@code_g", code_g)
                                            cmd1.Parameters.AddWithValue("@code_k", code_k)
                                            cmd1.Parameters.AddWithValue("@code_m", code_m)
                                            cmd1.Parameters.AddWithValue("@code_t", code_t)
                                            ' Unlike the copies, the row in the current office
                                            ' keeps the code typed in TextBoxX1, trimmed, and
                                            ' outside groups 6 and 7 code_h is derived from that
                                            ' same code.
                                            cmd1.Parameters.AddWithValue("@code_t2", Trim(TextBoxX1.Text))

                                            cmd1.Parameters.AddWithValue("@name_t2", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                            cmd1.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                                            cmd1.Parameters.AddWithValue("@m_h", 0)
                                            cmd1.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))

                                            ' The office codes come from set_data, so these rows
                                            ' always belong to the office currently open.
                                            cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                                            cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                            cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                                            cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                                            cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                            If code_g = 6 Or code_g = 7 Then
                                                cmd1.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                            Else
                                                cmd1.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                                            End If

                                            cmd1.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                            cmd1.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))

                                            cmd1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                                            ' An insert that throws for any reason is retried as
                                            ' an update of the row with the same year, parent,
                                            ' code and office. This is how an existing account is
                                            ' edited.
                                            Try
                                                cmd1.ExecuteNonQuery()

                                            Catch ex As Exception
                                                Dim cmdup As New SqlCommand
                                                cmdup.Connection = ClsFunction.setcon()
                                                If Me.CheckBox1.Checked = True Then
                                                    cmdup.CommandText = " update tafsili_hasab2 set name_t2=@name_t2, sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_boje=@code_boje,code_h=@code_h,DateSabt=@DateSabt where  salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'and  code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2=@code_t2 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                                                Else
                                                    cmdup.CommandText = " update tafsili_hasab2 set name_t2=@name_t2, sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_boje=@code_boje,code_h=@code_h,DateSabt=@DateSabt where  salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'and  code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2=@code_t2 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"

                                                End If

                                                cmdup.CommandType = CommandType.Text
                                                cmdup.Parameters.AddWithValue("@code_t2", Trim(TextBoxX1.Text))

                                                ' The update rewrites name, description, status,
                                                ' maheat_h, budget code, code_h and DateSabt, but
                                                ' leaves m_h and Sagf as stored.
                                                cmdup.Parameters.AddWithValue("@name_t2", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                                cmdup.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                                cmdup.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                                                cmdup.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                                                cmdup.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                                                If code_g = 6 Or code_g = 7 Then
                                                    cmdup.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                                Else
                                                    cmdup.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                                                End If
                                                cmdup.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                                                ' The update runs outside any handler. If it also
                                                ' fails, the exception leaves sabt_t2Deh, and the
                                                ' remaining years, the bank details and the refresh
                                                ' are not reached.
                                                cmdup.ExecuteNonQuery()
                                            End Try
                                        End If

                                    Next
                                    ' Bank details come from the default instance of
                                    ' Form_tarif_hasab_Bank and are saved only when its t8 text is
                                    ' not blank. They use the same year filter as the account rows
                                    ' above.
                                    If Not Trim(Miritor.Form_tarif_hasab_Bank.t8.Text) = "" Then
                                        For i As Integer = 0 To dtSal.Rows.Count - 1
                                            If ((code_g = 6 Or code_g = 7) And (set_data.id_salmali = Val(dtSal.Rows(i).Item(0).ToString))) Or (Not (code_g = 6) And Not (code_g = 7)) Then
                                                Dim cmd4 As New SqlCommand
                                                cmd4.Connection = ClsFunction.setcon()
                                                Dim dtbank As New DataTable
                                                ' Whether a bank row already exists for this year
                                                ' and account decides between insert and update.
                                                ' code_t2 is compared as the Val of the entered
                                                ' code.
                                                dtbank = objDbfunctions.FunQry("select code_g from moshakhasat_bank where salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & " and  code_g=" & code_g & " and code_k=" & code_k & " and code_t=" & code_t & " and code_m=" & code_m & " and code_t2=" & Val(TextBoxX1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                                If dtbank.Rows.Count < 1 Then
                                                    ' The insert writes salmali and the office codes
                                                    ' from this loop and set_data, and takes the
                                                    ' remaining columns from the parameters added after
                                                    ' the branch.
                                                    cmd4.CommandText = "insert into moshakhasat_bank(salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek ,  code_a, code_sh, code_b, code_da, code_dy)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_shobe,@shomare_hesab,@name_hesab,@noe_hasab,@format_chap_chek,@chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                                    cmd4.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(i).Item(0).ToString))
                                                    cmd4.Parameters.AddWithValue("@code_g", code_g)
                                                    cmd4.Parameters.AddWithValue("@code_k", code_k)
                                                    cmd4.Parameters.AddWithValue("@code_m", code_m)
                                                    cmd4.Parameters.AddWithValue("@code_t", code_t)
                                                    cmd4.Parameters.AddWithValue("@code_t2", Trim(TextBoxX1.Text))
                                                    cmd4.Parameters.AddWithValue("@code_a", set_data.code_a)
                                                    cmd4.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                                    cmd4.Parameters.AddWithValue("@code_b", set_data.code_b)
                                                    cmd4.Parameters.AddWithValue("@code_da", set_data.code_da)
                                                    cmd4.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                                                Else
                                                    ' This WHERE clause has no salmali term, so the
                                                    ' update rewrites the bank details of this account
                                                    ' in every fiscal year of the current office.
                                                    cmd4.CommandText = "update moshakhasat_bank set  code_shobe=@code_shobe, shomare_hesab=@shomare_hesab, name_hesab=@name_hesab, noe_hasab=@noe_hasab, format_chap_chek=@format_chap_chek, chek=@chek where   code_g=" & code_g & " and code_k=" & code_k & " and code_t=" & code_t & " and code_m=" & code_m & " and code_t2=" & Val(TextBoxX1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                                                End If
                                                ' These parameters are added after the branch, so
                                                ' both the insert and the update bind them.
                                                ' SelectedIndex is -1 when nothing is chosen in c1
                                                ' or c2, and that value is stored unchanged.
                                                cmd4.Parameters.AddWithValue("@code_shobe", Val(Miritor.Form_tarif_hasab_Bank.t3.Text))
                                                cmd4.Parameters.AddWithValue("@shomare_hesab", Trim(Miritor.Form_tarif_hasab_Bank.t7.Text))
                                                cmd4.Parameters.AddWithValue("@name_hesab", Trim(Miritor.Form_tarif_hasab_Bank.t8.Text))
                                                cmd4.Parameters.AddWithValue("@noe_hasab", Val(Miritor.Form_tarif_hasab_Bank.c1.SelectedIndex))
                                                cmd4.Parameters.AddWithValue("@format_chap_chek", Val(Miritor.Form_tarif_hasab_Bank.c2.SelectedIndex))
                                                Dim vall As Boolean = Miritor.Form_tarif_hasab_Bank.ch1.Checked
                                                cmd4.Parameters.AddWithValue("@chek", vall)
                                                Try
                                                    ' sabt_tanzimatfish runs only after a successful
                                                    ' write, once for each year processed. A failed
                                                    ' write skips it and shows no message.
                                                    cmd4.ExecuteNonQuery()
                                                    sabt_tanzimatfish()

                                                Catch ex As Exception

                                                End Try
                                            End If

                                        Next
                                    End If
                                    If Me.CheckBox1.Checked = False Then

                                        ' Sagf is written as a number after Latin and Arabic
                                        ' commas are removed. The update targets only the current
                                        ' office's row for id_salmali.
                                        objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t2='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_t='" & code_t & "'  and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                                    Else

                                        ' With copying on, the copies received the ceiling as they
                                        ' were inserted, and the current village's row for the
                                        ' current fiscal year receives it here.
                                        objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t2='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_t='" & code_t & "'  and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                                    End If
                                    ' The grid is reloaded and the entry fields are reset only on
                                    ' the confirmed path. Every earlier exit leaves the typed
                                    ' values in place for correction.
                                    db_tafsli2_show()
                                    Call reset_tafsili2()
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
End Class
