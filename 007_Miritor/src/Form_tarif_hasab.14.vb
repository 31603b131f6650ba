' Validates the entries for one tafsili_hasab2 row and writes it, along with related boje,
' boje_kol, sanad2 and moshakhasat_bank rows. The row sits under the parent codes code_g, code_k,
' code_m and code_t, which are held in form-level state, and is scoped by code_a, code_sh, code_b,
' code_da and code_dy. sabt_t2Sh runs a chain of database checks in a fixed order; the first that
' fails shows an error through Pmsgbox.ShowMessage and leaves with nothing written. After a Yes on
' the confirmation prompt it loops over the rows of dtSal, inserting or updating once per salmali
' value. It then stores Sagf, NoeEtebar and NoeMasraf for id_salmali only. Bank details are read
' from the default instance of Form_tarif_hasab_Bank when that form's t8 field holds text.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar.Controls.WindowsForm
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Fensaro.ClsFunction

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and reads everything from this form's controls and shared fields, so
    ''' code_g to code_t, id_salmali, NoeMali and dtSal must already be set by the parent selection.
    ''' Every validation exit comes before the confirmation prompt, so a rejected entry leaves the
    ''' database untouched.
    ''' </summary>
    Private Sub sabt_t2Sh()

        If TabControl1.SelectedTab.Name = "TabItem22" And code_g = 1 And code_k = 11 And code_m = 2 Then
            Dim dt_hi As New DataTable
            dt_hi = objDbfunctions.FunQry("SELECT  code_g  FROM  moshakhasat_bank  where code_k='" & Val(code_k) & "' and code_g='" & Val(code_g) & "'and code_m='" & Val(code_m) & "' and code_t2='0' and code_t='" & Val(code_t) & "' and salmali=" & Trim(id_salmali.ToString) & " ")
            If dt_hi.Rows.Count > 0 Then

            End If
        End If

        ' The code field TextBoxX1 is required; input made only of spaces is rejected too, because
        ' the value is trimmed before the test.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' The same rule applies to the name in TextBoxX2. Because the code is checked first, the
        ' user is sent to the code field when both are empty.
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBoxX2.Focus()
            Exit Sub
        End If

        ' Rejects a name already used by a sibling under the same parent in the current year
        ' (id_salmali) and scope. The code_t2 <> test excludes the row being edited, so re-saving
        ' an existing code with its own name passes. Single quotes are doubled so they stay inside
        ' the SQL literal. The message quotes the first clashing code from column 0.
        dtab = objDbfunctions.FunQry("SELECT code_t2  from tafsili_hasab2  where code_g ='" & Val(code_g) & "' and code_k ='" & Val(code_k) & "' and code_m ='" & Val(code_m) & "' and code_t ='" & Val(code_t) & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and " & toPersianSQL(" name_t2 =N'" & Trim(TextBoxX2.Text).Replace("'", "''") & "' ") & " and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام حساب در کد " & Trim(dtab.Rows(0).Item(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBoxX2.Focus()
            Exit Sub
        End If

        ' dtab1 to dtab4 are reused below for the parent-level usage check, where their four
        ' results are combined with Or.
        Dim dtab1 As DataTable
        Dim dtab2 As DataTable
        Dim dtab3 As DataTable
        Dim dtab4 As DataTable
        If CheckBoxX7.Checked = True Then
            dtab1 = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "'and code_m='" & Val(code_m) & "' and code_t ='" & Val(code_t) & "'  and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")

            dtab2 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "'and code_m='" & Val(code_m) & "' and code_t ='" & Val(code_t) & "'  and   code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")

            dtab3 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "'and code_m='" & Val(code_m) & "' and code_t ='" & Val(code_t) & "'  and  code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")

            dtab4 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & Val(code_k) & "'and code_gd='" & Val(code_g) & "'and code_md='" & Val(code_m) & "' and code_td ='" & Val(code_t) & "'  and  code_t2d='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")

            If dtab1.Rows.Count > 0 Or dtab2.Rows.Count > 0 Or dtab3.Rows.Count > 0 Or dtab4.Rows.Count > 0 Then

            End If

        End If
        ' Builds one query whose UNION branches look for the parent itself (code_t2 '0') in three
        ' places: boje_kol with a nonzero sum_mande, daryaft_daramad and daramad_daramad. The
        ' selected constants only make the branches union-compatible; all that matters is whether
        ' any row comes back.
        Dim selsect_com As String = ""
        selsect_com &= "select code_h from boje_kol where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "'and code_m='" & Val(code_m) & "' and code_t='" & Val(code_t) & "' and code_t2='0' and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
        selsect_com &= " union select '1' as a from daryaft_daramad where code_k_daramad='" & Val(code_k) & "'and code_g_daramad='" & Val(code_g) & "'and code_m_daramad='" & Val(code_m) & _
                  "' and code_t_daramad='" & Val(code_t) & "'  and code_t2_daramad='0'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
        selsect_com &= " union select '2' as a from daramad_daramad where code_k_daramad='" & Val(code_k) & "'and code_g_daramad='" & Val(code_g) & "'and code_m_daramad='" & Val(code_m) & _
                     "' and code_t_daramad='" & Val(code_t) & "'  and code_t2_daramad='0'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"


        dtab1 = objDbfunctions.FunQry((selsect_com), DataType.DataTable)

        ' sanad2 is searched twice, once on code_k to code_t2 and once on the code_kd to code_t2d
        ' column set, and dasta_chek once. Together with the union above, these four results
        ' decide whether the parent already carries records at its own level.
        dtab2 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "'and code_m='" & Val(code_m) & "' and code_t='" & Val(code_t) & "' and code_t2='0'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
        dtab3 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "'and code_m='" & Val(code_m) & "' and code_t='" & Val(code_t) & "'  and code_t2='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
        dtab4 = objDbfunctions.FunQry("select * from sanad2 where code_kd='" & Val(code_k) & "'and code_gd='" & Val(code_g) & "'and code_md='" & Val(code_m) & "' and code_td='" & Val(code_t) & "'  and code_t2d='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
        ' If any of the four sources holds a row for the parent with code_t2 '0', adding a child
        ' below it is refused. For example, a single sanad2 row whose code_gd to code_td match the
        ' parent and whose code_t2d is '0' is enough to stop the save.
        If dtab1.Rows.Count > 0 Or dtab2.Rows.Count > 0 Or dtab3.Rows.Count > 0 Or dtab4.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب تفصیلی1 استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' code_g and code_k must be at least 1, while code_m and code_t may be 0. TextBoxX11 must
        ' also show a selected parent.
        If code_g < 1 Or code_k < 1 Or code_m < 0 Or code_t < 0 Or Trim(TextBoxX11.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Refused when the parent tafsili_hasab row for this year and scope has noe_vabaste set to
        ' '1'.
        dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & Val(code_g) & "' and code_m ='" & Val(code_m) & "'and code_k ='" & Val(code_k) & "' and code_t ='" & Val(code_t) & "' and salmali=" & Trim(id_salmali.ToString) & "and noe_vabaste='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")

        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای حساب  تفصیلی فوق حساب وابسته تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' A parent flagged g_fahal = 1 blocks the save with the same message at either level:
        ' moein_hasab, matched on code_g, code_k and code_m, or tafsili_hasab, which is also
        ' matched on code_t.
        dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & Val(code_g) & "' and code_m ='" & Val(code_m) & "'and code_k ='" & Val(code_k) & "' and salmali=" & Trim(id_salmali.ToString) & "and g_fahal=1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق غیر فعال شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where code_g ='" & Val(code_g) & "' and code_m ='" & Val(code_m) & "'and code_k ='" & Val(code_k) & "' and code_t ='" & Val(code_t) & "' and salmali=" & Trim(id_salmali.ToString) & "and g_fahal=1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق غیر فعال شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The next five usage checks run only when the parent has no tafsili_hasab2 children yet
        ' in this year and scope. Once one child exists, later children skip them.
        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab2  where code_g ='" & Val(code_g) & "' and code_m ='" & Val(code_m) & "' and code_k ='" & Val(code_k) & "' and code_t ='" & Val(code_t) & "'   and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
        If dtab.Rows.Count < 1 Then

            ' Refused if sanad2 holds rows posted directly to the parent (code_t2 '0') in the
            ' current scope.
            dtab = objDbfunctions.FunQry("SELECT code_m from sanad2  where  code_t2='0' and    code_g ='" & Val(code_g) & "' and code_m ='" & Val(code_m) & "' and code_k ='" & Val(code_k) & "' and code_t ='" & Val(code_t) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' daramad2 and daryaft2 are matched on their code_*_h_a columns using only the four
            ' parent codes, with no salmali or scope filter. A reference in any year or scope
            ' therefore blocks the first child.
            dtab = objDbfunctions.FunQry("SELECT code_g_h_a  from daramad2  where code_g_h_a ='" & Val(code_g) & "' and code_k_h_a ='" & Val(code_k) & "'and code_m_h_a ='" & Val(code_m) & "'  and code_t_h_a ='" & Val(code_t) & "' ")
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            dtab = objDbfunctions.FunQry("SELECT code_g_h_a  from daryaft2  where code_g_h_a ='" & Val(code_g) & "' and code_k_h_a ='" & Val(code_k) & "'and code_m_h_a ='" & Val(code_m) & "'  and code_t_h_a ='" & Val(code_t) & "' ")
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The same pattern applies to nagde_vagozari_bank (code_*_bankr columns) and
            ' nagde_vagozari_daryafty1 (code_gb, code_kb, code_mb, code_tb). Again, no year or
            ' scope filter is applied.
            dtab = objDbfunctions.FunQry("SELECT code_g_bankr from nagde_vagozari_bank  where code_g_bankr ='" & Val(code_g) & "' and code_m_bankr ='" & Val(code_m) & "' and code_k_bankr ='" & Val(code_k) & "' and code_t_bankr ='" & Val(code_t) & "'  ")
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق در سیستم دریافت  استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            dtab = objDbfunctions.FunQry("SELECT code_gb from nagde_vagozari_daryafty1  where code_gb ='" & Val(code_g) & "' and code_mb ='" & Val(code_m) & "' and code_kb ='" & Val(code_k) & "' and code_tb ='" & Val(code_t) & "'  ")
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق در سیستم دریافت  استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        ' Budget-code checks on TextBoxX14 split by salsalmali() and NoeMali. In this branch only
        ' a minimum length is enforced. code_g 7 needs 6 characters, code_g 8 with code_k 1 to 3
        ' needs 6, and code_g 8 with code_k 4 or more needs 12. For example, code_g 8 with code_k
        ' 5 and an 8-character entry is rejected. Other groups pass untouched.
        If (salsalmali() >= 1399) And (NoeMali = 1) Then
            If code_g = 7 And TextBoxX14.Text.Length < 6 Then
                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If code_g = 8 And code_k < 4 Then
                If TextBoxX14.Text.Length < 6 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            If code_g = 8 And code_k > 3 Then
                If TextBoxX14.Text.Length < 12 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
        Else
            ' Loads the parent's code_boje from tafsili_hasab. The prefix comparisons below read
            ' Rows(0), so they require that parent row to exist for this year and scope.
            Dim dt_boje As New DataTable
            dt_boje = objDbfunctions.FunQry(" SELECT code_boje  from tafsili_hasab  where  salmali='" & id_salmali & "' and   code_g ='" & Val(code_g) & "' and code_k ='" & Val(code_k) & "' and code_m ='" & Val(code_m) & "' and code_t ='" & Val(code_t) & "'  and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")



            ' This branch applies only when salsalmali() is below 1396 and NoeMali is none of 4,
            ' -1, 5, 3 or 2. Even then it covers only code_g 7 and 8, where a budget code is
            ' required.
            If (NoeMali <> 4) And (NoeMali <> -1) And (NoeMali <> 5) And (NoeMali <> 3) And (NoeMali <> 2) And (salsalmali() < 1396) Then
                If code_g = 7 Or code_g = 8 Then
                    If Trim(TextBoxX14.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                    If code_g = 7 Then
                        ' For code_g 7 the entry needs at least 7 characters, and its first 4 must
                        ' equal the parent code_boje. And binds tighter than Or, so the prefix
                        ' test applies regardless of the NoeMali term, which the outer condition
                        ' already makes true. Example: with parent "1203", the entry "1203015"
                        ' passes this test.
                        If (NoeMali <> 5) And Len(TextBoxX14.Text) < 7 Or Not (Trim(dt_boje.Rows(0).Item(0).ToString) = Mid(TextBoxX14.Text, 1, 4)) Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If

                        ' Characters 5 to 7 must not read as zero. "1203015" gives Val("015") = 15
                        ' and passes, while "1203000" gives 0 and is rejected.
                        If (NoeMali <> 5) And Val(Mid(TextBoxX14.Text, 5, 3)) = 0 Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If
                    ' For code_g 8 with code_k 1 or 2, the entry needs 6 characters, a 3-character
                    ' parent prefix and a nonzero value in characters 4 to 6. For example, with
                    ' parent "120" the entry "120000" fails the last test.
                    If (NoeMali <> 5) And code_g = 8 And (code_k = 1 Or code_k = 2) Then
                        If Len(TextBoxX14.Text) < 6 Or Not (Trim(dt_boje.Rows(0).Item(0).ToString) = Mid(TextBoxX14.Text, 1, 3)) Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If

                        If Val(Mid(TextBoxX14.Text, 4, 3)) = 0 Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If
                    ' For code_g 8 with code_k 3, the rule widens to 10 characters, a 6-character
                    ' parent prefix and a nonzero 4-character suffix in characters 7 to 10.
                    If (NoeMali <> 5) And code_g = 8 And code_k = 3 Then
                        If Len(TextBoxX14.Text) < 10 Or Not (Trim(dt_boje.Rows(0).Item(0).ToString) = Mid(TextBoxX14.Text, 1, 6)) Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If

                        If Val(Mid(TextBoxX14.Text, 7, 4)) = 0 Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If

                    ' A budget code may belong to only one child under the same parent, year and
                    ' scope. The code_t2 <> test again excludes the row being edited.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & Val(code_g) & "'  and salmali='" & (id_salmali) & "'  and code_k ='" & Val(code_k) & "' and code_m ='" & Val(code_m) & "' and code_t ='" & Val(code_t) & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                End If
            End If

            ' Branch for salsalmali() of at least 1396. Unlike the branch above, NoeMali 5 is let
            ' in here, and for it most format and duplicate errors below are suppressed.
            If (NoeMali <> 4) And (NoeMali <> -1) And (NoeMali <> 3) And (NoeMali <> 2) And (salsalmali() >= 1396) Then

                dt_boje = objDbfunctions.FunQry(" SELECT code_boje  from tafsili_hasab  where salmali='" & id_salmali & "' and  code_g ='" & Val(code_g) & "' and code_k ='" & Val(code_k) & "' and code_m ='" & Val(code_m) & "' and code_t ='" & Val(code_t) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")

                If code_g = 7 Then
                    If Trim(TextBoxX14.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TextBoxX14.Focus()
                        Exit Sub

                    End If
                    ' For code_g 7 the parent code_boje is rearranged as first digit, "0", second
                    ' digit, and compared with the entry's first 3 characters; the + joins strings
                    ' here. Example: parent "12" gives "102", so "102045" passes while "120045"
                    ' fails. An entry shorter than 4 characters, or numerically equal to the
                    ' parent code, is also rejected unless NoeMali is 5.
                    If Len(TextBoxX14.Text) < 4 Or (Not (Mid(dt_boje.Rows(0).Item(0).ToString, 1, 1) + "0" + Mid(dt_boje.Rows(0).Item(0).ToString, 2, 1) = Mid(TextBoxX14.Text, 1, 3)) Or Val(dt_boje.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text)) Then
                        If NoeMali <> 5 Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If
                    ' Duplicate budget-code check among siblings, skipped when NoeMali is 5.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & Val(code_g) & "' and salmali='" & (id_salmali) & "' and code_k ='" & Val(code_k) & "' and code_m ='" & Val(code_m) & "' and code_t ='" & Val(code_t) & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
                    If (NoeMali <> 5) And dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                End If
                ' Covers code_g 8 with code_k 1 or 2, NoeMali not 5. Setting MaxLength to 10
                ' limits later typing in TextBoxX14; it does not shorten text already entered.
                If (NoeMali <> 5) And code_g = 8 And (code_k = 1 Or code_k = 2) Then
                    TextBoxX14.MaxLength = 10
                    If Trim(TextBoxX14.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TextBoxX14.Focus()
                        Exit Sub

                    End If
                    ' The first 3 characters must match the parent code_boje, and the entry must
                    ' differ numerically from it. Because And binds before Or, the NoeMali term
                    ' affects only the prefix half, and it is already true here. No minimum length
                    ' is checked in this case.
                    If (NoeMali <> 5) And (Not (Mid(dt_boje.Rows(0).Item(0).ToString, 1, 3) = Mid(TextBoxX14.Text, 1, 3))) Or Val(dt_boje.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                    ' Sibling duplicate check for this case, with no NoeMali exception, since
                    ' NoeMali 5 never reaches this block.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & Val(code_g) & "'  and salmali='" & (id_salmali) & "'  and code_k ='" & Val(code_k) & "' and code_m ='" & Val(code_m) & "' and code_t ='" & Val(code_t) & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If


                End If
                ' code_g 8 with code_k 3 has no NoeMali guard, so an empty entry is refused even
                ' when NoeMali is 5.
                If code_g = 8 And code_k = 3 Then
                    TextBoxX14.MaxLength = 10
                    If Trim(TextBoxX14.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TextBoxX14.Focus()
                        Exit Sub

                    End If
                    ' Requires at least 10 characters, a 4-character parent prefix and a value
                    ' different from the parent. For NoeMali 5 a failure here is ignored. Example:
                    ' parent "3101" with entry "3101000123" passes.
                    If Len(TextBoxX14.Text) < 10 Or (Not (Mid(dt_boje.Rows(0).Item(0).ToString, 1, 4) = Mid(TextBoxX14.Text, 1, 4)) Or Val(dt_boje.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text)) Then
                        If NoeMali <> 5 Then
                            Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            TextBoxX14.Focus()

                            Exit Sub
                        End If
                    End If
                    ' Duplicate budget-code check, again skipped for NoeMali 5.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & Val(code_g) & "'  and salmali='" & (id_salmali) & "'  and code_k ='" & Val(code_k) & "' and code_m ='" & Val(code_m) & "' and code_t ='" & Val(code_t) & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")
                    If (NoeMali <> 5) And dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TextBoxX14.Focus()
                        Exit Sub
                    End If
                End If

            End If

        End If
        dtab = objDbfunctions.FunQry("SELECT code_boje from tafsili_hasab2  where code_g ='" & Val(code_g) & "' and code_m ='" & Val(code_m) & "' and code_k ='" & Val(code_k) & "'and code_t ='" & Val(code_t) & "'and code_t2 ='" & Val(TextBoxX1.Text) & "'  and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")

        ' Builds a nine-branch UNION over the p_ tables to see whether the parent (code_t2 0) is
        ' referenced there. p_ep_hasab is searched twice, on its *hp columns and on its
        ' *alalhasabh columns, and p_shobe tests code_t2hp. Any row blocks the save, and the
        ' message quotes TextBoxX1.
        Dim qry As String = ""
        qry &= " select '1' from p_av_moarefi_kosorat where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "' and code_m='" & Val(code_m) & "' and code_t='" & Val(code_t) & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        qry &= "  union select '2' from p_av_moarefi_mazaya where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "' and code_m='" & Val(code_m) & "' and code_t='" & Val(code_t) & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        qry &= "  union select '3' from p_av_moarefi_taahodat where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "' and code_m='" & Val(code_m) & "' and code_t='" & Val(code_t) & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        qry &= "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "' and code_m='" & Val(code_m) & "' and code_t='" & Val(code_t) & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        qry &= "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "' and code_m='" & Val(code_m) & "' and code_t='" & Val(code_t) & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        qry &= "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "' and code_m='" & Val(code_m) & "' and code_t='" & Val(code_t) & "' and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        qry &= "  union select '7' from p_shobe where code_k='" & Val(code_k) & "'and code_g='" & Val(code_g) & "' and code_m='" & Val(code_m) & "' and code_t='" & Val(code_t) & "' and  code_t2hp =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        qry &= "  union select '8' from p_ep_hasab where code_khp='" & Val(code_k) & "'and code_ghp='" & Val(code_g) & "' and code_mhp='" & Val(code_m) & "' and code_thp='" & Val(code_t) & "' and  code_t2hp =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        qry &= "  union select '9' from p_ep_hasab where code_kalalhasabh='" & Val(code_k) & "'and code_galalhasabh='" & Val(code_g) & "' and code_malalhasabh='" & Val(code_m) & "' and code_talalhasabh='" & Val(code_t) & "' and  code_t2alalhasabh =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

        Dim dt_com As New DataTable
        dt_com = objDbfunctions.FunQry((qry), DataType.DataTable)

        If dt_com.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' Nothing is written unless the user answers Yes. All the checks above run again on the
        ' next attempt.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


            ' sabt_mode is shared form state, set to 255 before any write.
            sabt_mode = 255

            ' code_t2 takes the numeric value of the entry, while the tafsili_hasab2 and
            ' moshakhasat_bank inserts store the trimmed text. For "007", boje gets 7 but
            ' tafsili_hasab2 gets "007".
            code_t2 = Val(TextBoxX1.Text)

            ' Each dtSal row supplies a salmali value from column 0, so the record is written once
            ' per listed year.
            For i As Integer = 0 To dtSal.Rows.Count - 1

                ' For code_g 7 and 8 only the row equal to id_salmali is processed, so these
                ' groups are written for the current year alone. Every other group is written to
                ' all dtSal years.
                If ((code_g = 7 Or code_g = 8) And (id_salmali = Val(dtSal.Rows(i).Item(0).ToString))) Or ((Not (code_g = 7)) And (Not (code_g = 8))) Then
                    ' Under one specific DatabaseName, only salmali values above 10 are written.
                    ' Any other database takes every row that passed the previous filter.
                    If Not (DatabaseName = "FENSAROAll_BELROTRA") Or (DatabaseName = "FENSAROAll_BELROTRA" And Val(dtSal.Rows(i).Item(0).ToString) > 10) Then


                        ' Decides insert versus update for this salmali by looking for an existing
                        ' row with the same codes and scope.
                        dtab = objDbfunctions.FunQry("SELECT code_boje from tafsili_hasab2  where code_g ='" & Val(code_g) & "' and code_m ='" & Val(code_m) & "' and code_k ='" & Val(code_k) & "'and code_t ='" & Val(code_t) & "'and code_t2 ='" & Val(TextBoxX1.Text) & "'  and salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'")

                        If dtab.Rows.Count < 1 Then

                            ' Each command takes its connection from setcon() and runs as its own
                            ' statement with no transaction spanning them. Rows written for
                            ' earlier salmali values stay in place if a later one fails.
                            Dim cmd As New SqlClient.SqlCommand

                            cmd.Connection = Fensaro.ClsFunction.setcon()

                            cmd.CommandText = "insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                            cmd.Parameters.AddWithValue("@salmali", CDbl(Val(dtSal.Rows(i).Item(0).ToString)))
                            cmd.Parameters.AddWithValue("@code_g", code_g)
                            cmd.Parameters.AddWithValue("@code_k", code_k)
                            cmd.Parameters.AddWithValue("@code_m", code_m)
                            cmd.Parameters.AddWithValue("@code_t", code_t)
                            cmd.Parameters.AddWithValue("@code_t2", Trim(TextBoxX1.Text))
                            ' Arabic yeh (U+064A) in the name is replaced by Persian yeh (U+06CC)
                            ' so stored names use one form. The update path does the same.
                            cmd.Parameters.AddWithValue("@name_t2", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                            cmd.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                            cmd.Parameters.AddWithValue("@m_h", 0)
                            cmd.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                            cmd.Parameters.AddWithValue("@code_a", code_a)
                            cmd.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd.Parameters.AddWithValue("@code_b", code_b)
                            cmd.Parameters.AddWithValue("@code_da", code_da)
                            cmd.Parameters.AddWithValue("@code_dy", code_dy)

                            ' For code_g 7 or 8, when NoeMali is not 4, -1 or 3, code_h takes the
                            ' budget code from TextBoxX14. Otherwise code_hasab computes it from
                            ' the five codes. code_boje below always gets TextBoxX14, whatever the
                            ' group.
                            If (NoeMali <> 4) And (NoeMali <> -1) And (NoeMali <> 3) Then

                                If code_g = 7 Or code_g = 8 Then
                                    cmd.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                Else
                                    cmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                                End If
                            Else
                                cmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                            End If

                            cmd.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                            cmd.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                            ' An insert failure shows the error and leaves the whole method. Later
                            ' salmali rows, the bank step and the Sagf, NoeEtebar and NoeMasraf
                            ' updates are all skipped.
                            Try
                                cmd.ExecuteNonQuery()


                            Catch ex As Exception
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End Try

                            ' Budget groups also get a boje row with mab_m, mab_af and mab_ka at
                            ' zero and code_h set to the budget code. A failure here is shown, but
                            ' the loop continues.
                            If code_g = 7 Or code_g = 8 Then

                                Dim cmd1 As New SqlClient.SqlCommand


                                cmd1.Connection = Fensaro.ClsFunction.setcon()

                                cmd1.CommandText = "insert into boje(salmali,code_g,code_k,code_m,code_t,code_t2,mab_m,mab_af,mab_ka,code_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@mab_m,@mab_af,@mab_ka,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                                cmd1.Parameters.AddWithValue("@salmali", CDbl(Val(dtSal.Rows(i).Item(0).ToString)))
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
                                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            End If

                        Else


                            ' For an existing row with code_g 7 or 8, a matching boje row is
                            ' created if missing, using the same zero amounts. An error from that
                            ' insert is discarded without a message.
                            If (code_g = 7 Or code_g = 8) Then

                                Dim dtboje As New DataTable


                                dtboje = objDbfunctions.FunQry((" select * from boje where salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "))



                                If dtboje.Rows.Count < 1 Then

                                    Dim cmd_boje As New SqlClient.SqlCommand


                                    cmd_boje.Connection = Fensaro.ClsFunction.setcon()

                                    cmd_boje.CommandText = "insert into boje(salmali,code_g,code_k,code_m,code_t,code_t2,mab_m,mab_af,mab_ka,code_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@mab_m,@mab_af,@mab_ka,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                                    cmd_boje.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(i).Item(0).ToString))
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

                            ' Rewrites the editable fields of the existing row: name, sharh,
                            ' g_fahal, maheat_h, code_boje and code_h. The key codes are left as
                            ' they are. This ExecuteNonQuery has no Try, so a failure propagates
                            ' out of the method.
                            Dim cmd As New SqlClient.SqlCommand

                            cmd.Connection = Fensaro.ClsFunction.setcon()

                            cmd.CommandText = " update tafsili_hasab2 set name_t2=@name_t2, sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_boje=@code_boje,code_h=@code_h where salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                            cmd.CommandType = CommandType.Text
                            cmd.Parameters.AddWithValue("@name_t2", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                            cmd.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                            cmd.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                            cmd.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                            cmd.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                            If (NoeMali <> 4) And (NoeMali <> -1) And (NoeMali <> 3) Then
                                If code_g = 7 Or code_g = 8 Then
                                    cmd.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                Else
                                    cmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                                End If
                            Else
                                cmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))

                            End If


                            cmd.ExecuteNonQuery()

                            ' Pushes the budget code to records already posted under this code. It
                            ' updates boje_kol rows with a nonzero sum_mande, sanad2 code_h and
                            ' code_h_m where the account sits in the code_k to code_t2 columns,
                            ' and sanad2 code_hd where it sits in the code_kd to code_t2d columns.
                            If code_g = 7 Or code_g = 8 Then


                                objDbfunctions.FunQry("update boje_kol set code_h ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  where salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & Val(code_t) & "'  and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & "and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                                objDbfunctions.FunQry("update sanad2 set code_h ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "',code_h_m ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  where salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & Val(code_t) & "'  and  code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                                objDbfunctions.FunQry("update sanad2 set code_hd ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "' where salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'and code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td ='" & Val(code_t) & "'  and  code_t2d='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)

                            End If

                            ' Syncs boje.fahal with CheckBoxX7 (1 or 0) and boje.code_h with the
                            ' budget code for this salmali. A failure is shown, and the loop goes
                            ' on.
                            If (code_g = 7 Or code_g = 8) And (NoeMali <> 4) And (NoeMali <> -1) And (NoeMali <> 3) Then


                                Dim cmd1 As New SqlClient.SqlCommand

                                cmd1.Connection = Fensaro.ClsFunction.setcon()

                                cmd1.CommandText = " update boje set fahal=@fahal,code_h=@code_h where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'and code_t='" & code_t & "'  and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                                cmd1.CommandType = CommandType.Text
                                If CheckBoxX7.Checked = True Then
                                    cmd1.Parameters.AddWithValue("@fahal", 1)
                                Else
                                    cmd1.Parameters.AddWithValue("@fahal", 0)

                                End If
                                If code_g = 7 Or code_g = 8 Then


                                    cmd1.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                Else
                                    cmd1.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                                End If
                                Try
                                    cmd1.ExecuteNonQuery()

                                Catch ex As Exception
                                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try

                            End If
                        End If


                        ' Bank details come from Form_tarif_hasab_Bank only when its t8 field
                        ' holds text. This step runs for both inserted and updated rows, within
                        ' the same year filters.
                        If Not (Trim(Form_tarif_hasab_Bank.t8.Text) = "") Then
                            Dim cmdbank As New SqlClient.SqlCommand
                            cmdbank.Connection = Fensaro.ClsFunction.setcon()
                            Dim dtbank As New DataTable
                            ' The existence check compares code_t2 numerically, while the insert
                            ' stores the trimmed text. The update inlines salmali and the five
                            ' codes in its text, so only the insert adds them as parameters.
                            dtbank = objDbfunctions.FunQry("select code_g from moshakhasat_bank where salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & " and  code_g=" & code_g & " and code_k=" & code_k & " and code_t=" & code_t & " and code_m=" & code_m & " and code_t2=" & Val(TextBoxX1.Text) & " ")
                            If dtbank.Rows.Count < 1 Then
                                cmdbank.CommandText = "insert into moshakhasat_bank(salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_shobe,@shomare_hesab,@name_hesab,@noe_hasab,@format_chap_chek,@chek)"

                                cmdbank.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(i).Item(0).ToString))
                                cmdbank.Parameters.AddWithValue("@code_g", code_g)
                                cmdbank.Parameters.AddWithValue("@code_k", code_k)
                                cmdbank.Parameters.AddWithValue("@code_m", code_m)
                                cmdbank.Parameters.AddWithValue("@code_t", code_t)
                                cmdbank.Parameters.AddWithValue("@code_t2", Trim(TextBoxX1.Text))
                            Else
                                cmdbank.CommandText = "update moshakhasat_bank set  code_shobe=@code_shobe, shomare_hesab=@shomare_hesab, name_hesab=@name_hesab, noe_hasab=@noe_hasab, format_chap_chek=@format_chap_chek, chek=@chek where salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & " and  code_g=" & code_g & " and code_k=" & code_k & " and code_t=" & code_t & " and code_m=" & code_m & " and code_t2=" & Val(TextBoxX1.Text) & ""

                            End If
                            ' These six parameters serve both the insert and the update.
                            ' code_shobe, noe_hasab and format_chap_chek are made numeric through
                            ' Val; the last two come from combo-box selected indexes.
                            cmdbank.Parameters.AddWithValue("@code_shobe", Val(Form_tarif_hasab_Bank.t3.Text))
                            cmdbank.Parameters.AddWithValue("@shomare_hesab", Trim(Form_tarif_hasab_Bank.t7.Text))
                            cmdbank.Parameters.AddWithValue("@name_hesab", Trim(Form_tarif_hasab_Bank.t8.Text))
                            cmdbank.Parameters.AddWithValue("@noe_hasab", Val(Form_tarif_hasab_Bank.c1.SelectedIndex))
                            cmdbank.Parameters.AddWithValue("@format_chap_chek", Val(Form_tarif_hasab_Bank.c2.SelectedIndex))
                            Dim var As Boolean
                            var = Form_tarif_hasab_Bank.ch1.Checked
                            cmdbank.Parameters.AddWithValue("@chek", var)

                            Try

                                cmdbank.ExecuteNonQuery()

                                ' sabt_tanzimatfish runs only after a successful bank write. If
                                ' the write throws, the error is shown and the call is skipped.
                                sabt_tanzimatfish()

                            Catch ex As Exception
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            End Try
                        End If
                    End If
                End If
            Next

            ' Sagf is written for the current id_salmali only. The text has "," and the Arabic
            ' comma "،" removed before Val, so "1,250,000" becomes 1250000. With CheckBox1
            ' unchecked, only the current scope's row changes. With it checked, the scope filter
            ' is dropped, and every scope's row for this code and year gets the same value.
            If Not CheckBox1.Checked Then
                objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t2='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_t='" & Val(code_t) & "'  and code_m='" & Val(code_m) & "' and code_k='" & Val(code_k) & "'  and code_g='" & Val(code_g) & "' and salmali='" & Val(id_salmali) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
            Else
                objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t2='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_t='" & Val(code_t) & "'  and code_m='" & Val(code_m) & "' and code_k='" & Val(code_k) & "'  and code_g='" & Val(code_g) & "' and salmali='" & Val(id_salmali) & "'  ", DataType.DataTable)

            End If

            ' NoeEtebar and NoeMasraf store the selected indexes of ComboBoxEx4 and ComboBoxEx5,
            ' so -1 is stored when nothing is selected. Like Sagf, this touches only the
            ' id_salmali row in the current scope.
            objDbfunctions.FunQry(" update tafsili_hasab2 set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "'    where code_t2='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_t='" & Val(code_t) & "'  and code_m='" & Val(code_m) & "' and code_k='" & Val(code_k) & "'  and code_g='" & Val(code_g) & "' and salmali='" & Val(id_salmali) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)


            ' db_tafsli2_show and reset_tafsili2 run only when the confirmed save path reaches its
            ' end. They do not run after a rejected entry or an insert failure.
            db_tafsli2_show()
            reset_tafsili2()
        End If

    End Sub


End Class
