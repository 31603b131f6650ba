' Deletes a tafsili_hasab account whose code is typed into TextBoxX1, under the parent codes
' code_g, code_k and code_m and the scope codes code_a, code_sh, code_b, code_da and code_dy held
' in form fields. del_t first checks the input, then confirms that the row exists for id_salmali,
' then runs usage checks across many tables and stops at the first one that references the code.
' Only when nothing references it and the user answers Yes does it delete the account and its
' linked rows, then call db_tafsli_show and reset_tafsili. Every query goes through
' objDbfunctions.FunQry and comes back as a DataTable.
Partial Public Class Form_tarif_hasab
    Inherits Form

    ''' <summary>
    ''' Each failed check shows an error through Pmsgbox and exits early, so a delete statement runs
    ''' only after every guard has passed and the confirmation has returned Yes. Most failures also
    ''' return focus to TextBoxX1 so the user can correct the code.
    ''' </summary>
    Private Sub del_t()
        ' Trim makes blank or whitespace-only input count as empty, so for example "   " is
        ' rejected here before any query runs.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' All three parent codes must be at least 1. Or evaluates every operand and rejects if any
        ' one fails, so code_g=3, code_k=0, code_m=2 is rejected because code_k is 0.
        If code_g < 1 Or code_k < 1 Or code_m < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' This existence check is the only query in the method that filters on salmali. The later
        ' usage checks and deletes match the code in every salmali. Single quotes in the typed
        ' code are doubled, so 12'3 becomes 12''3 inside the SQL literal and the string stays
        ' closed.
        dtab = objDbfunctions.FunQry("SELECT code_t from tafsili_hasab " & _
                                     " where code_g ='" & code_g & "' and code_k ='" & code_k & "'and code_m ='" & code_m & _
                                     "'  and  code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' Zero rows means no tafsili_hasab row matches this code, parent and scope combination, so
        ' there is nothing to delete.
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' These tables hold the usage-check results. All five queries below run before any result
        ' is tested, even when the first test would already block the delete.
        Dim dtab2, dtab3, dtab4, dtab5, dtab6 As DataTable

        ' boje_kol blocks the delete only when a matching row has a nonzero sum_mande. A row with
        ' sum_mande = 0 does not count.
        dtab3 = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & _
                                      "'and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' sanad2 is checked here on code_g, code_k, code_m and code_t. The query for dtab5 checks
        ' the same table on the code_*d columns, so a code found in either column set blocks the
        ' delete.
        dtab2 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & _
                                     code_g & "'and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' Any row at all in dasta_chek that matches the full code blocks the delete. No other
        ' column is tested.
        dtab4 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & _
                                     code_g & "'and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        dtab5 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & _
                                      code_g & "'and code_md='" & code_m & "' and code_td='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' tafsili_hasab2 is matched on the same code columns, with no salmali filter.
        dtab6 = objDbfunctions.FunQry("SELECT code_t  from tafsili_hasab2 " & _
                                     " where code_g ='" & code_g & "' and code_k ='" & code_k & "'and code_m ='" & code_m & _
                                     "'  and code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        Dim sql_daryaft, sql_p As String
        sql_daryaft = ""
        ' sql_p is built as a UNION of nine selects over daryaft1, daryaft2, daryaft_daramad,
        ' nagde_vagozari_bank, daramad2 and daramad_daramad. Each select matches the code against
        ' a different set of suffixed columns, so one query covers every column set in these
        ' tables that can hold the code. The query runs only in the final Else branch below.
        sql_p = " select code_g_daryaftkonande from daryaft1 where code_k_daryaftkonande='" & code_k & "'and code_g_daryaftkonande='" & code_g & _
        "'and code_m_daryaftkonande='" & code_m & "' and   code_t_daryaftkonande='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        ' UNION removes duplicate rows, but only whether any row comes back matters. One match in
        ' any branch is enough to block.
        sql_p = sql_p & " union select code_g_daramad from daryaft1 where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & _
            "'and code_m_daramad='" & code_m & "' and  code_t_daramad='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
        ' daryaft2 appears three times, with the _h_a, _t_a and _bank column sets. Each set is a
        ' separate place where the code may be stored.
        sql_p = sql_p & " union select code_g_h_a from daryaft2 where code_k_h_a='" & code_k & "'and code_g_h_a='" & code_g & _
                     "'and code_m_h_a='" & code_m & "' and   code_t_h_a='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & " union select code_g_t_a from daryaft2 where code_k_t_a='" & code_k & "'and code_g_t_a='" & code_g & _
                     "'and code_m_t_a='" & code_m & "'   and  code_t_t_a='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & " union select code_g_bank from daryaft2 where code_k_bank='" & code_k & "'and code_g_bank='" & code_g & _
                     "'and code_m_bank='" & code_m & "'  and  code_t_bank='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & " union select code_g_daramad from daryaft_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & _
            "'and code_m_daramad='" & code_m & "' and code_t_daramad ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
        ' nagde_vagozari_bank uses the _bankr suffix. As in the other branches, the g column is
        ' both selected and compared to code_g.
        sql_p = sql_p & " union select code_g_bankr from nagde_vagozari_bank where code_k_bankr='" & code_k & "'and code_g_bankr='" & code_g & _
            "'and code_m_bankr='" & code_m & "' and code_t_bankr ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & " union select code_g_h_a from daramad2 where code_k_h_a='" & code_k & "'and code_g_h_a='" & code_g & _
                     "'and code_m_h_a='" & code_m & "' and code_t_h_a ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & " union select code_g_daramad from daramad_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & _
        "'and code_m_daramad='" & code_m & "' and code_t_daramad ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
        ' The checks are tested in a fixed order: dtab6, dtab2, dtab5, dtab3, then dtab4. When the
        ' code is used in several places, only the first match in this order gives its message.
        ' For example, a code in both sanad2 and dasta_chek reports the sanad2 message.
        If dtab6.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در تفصیلی دو استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        ElseIf dtab2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سند حسابداری استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        ElseIf dtab5.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در مرور دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        ElseIf dtab3.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " دارای مانده بودجه می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        ElseIf dtab4.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        Else
            ' dtab5 is reused for the UNION result because its earlier content was already tested
            ' above. The ElseIf chain ensures this query runs only when all five earlier checks
            ' found nothing.
            dtab5 = objDbfunctions.FunQry(sql_p, ClsFunction.DataType.DataTable)
            If dtab5.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
                Exit Sub
            End If
        End If
        ' sql_p is cleared and rebuilt as a second UNION of nine selects, tagged '1' to '9'. Each
        ' branch also requires its second-level code column to be 0, so rows that carry a nonzero
        ' code_t2-style value do not block the delete.
        sql_p = ""
        sql_p = sql_p & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "'and code_g='" & code_g & _
    "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0 " & _
    " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "'and code_g='" & code_g & _
    "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0 " & _
    " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "'and code_g='" & code_g & _
    "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0 " & _
    " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & _
    "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0 " & _
    " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & _
    "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0 " & _
    " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & _
    "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0 " & _
    " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        ' p_shobe matches on code_t2hp rather than code_t2, while still using the plain code_k,
        ' code_g, code_m and code_t columns.
        sql_p = sql_p & "  union select '7' from p_shobe where code_k='" & code_k & "'and code_g='" & code_g & _
    "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2hp =0 " & _
    " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        ' p_ep_hasab is queried twice, as tags 8 and 9. One branch uses the hp column set and the
        ' other uses the alalhasabh column set, so the code is blocked if it appears in either
        ' role.
        sql_p = sql_p & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "'and code_ghp='" & code_g & _
    "' and code_mhp='" & code_m & "' and code_thp='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2hp =0 " & _
    " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql_p = sql_p & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "'and code_galalhasabh='" & code_g & _
    "' and code_malalhasabh='" & code_m & "' and code_talalhasabh='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2alalhasabh =0 " & _
    " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

        ' The new DataTable is replaced at once by the FunQry result. Only that returned table is
        ' tested below.
        dtab6 = New DataTable
        dtab6 = objDbfunctions.FunQry(sql_p, ClsFunction.DataType.DataTable)

        ' Any row in the second UNION blocks the delete. The tag values are not read, only the row
        ' count.
        If dtab6.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' The delete runs only on a Yes answer. Any other answer leaves all data unchanged and
        ' skips the refresh calls below.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBoxX1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
            ' Five delete statements are issued as separate FunQry calls, in order: tafsili_hasab,
            ' ertabat_zirgroh_vabaste, ertabat_groh_vabaste, moshakhasat_bank, AddressAll. This
            ' tafsili_hasab delete has no salmali filter, so matching rows in every salmali are
            ' removed, not only the one checked above.
            objDbfunctions.FunQry(" delete from tafsili_hasab where   code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_g='" & code_g & _
                                  "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from ertabat_zirgroh_vabaste where   code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_g='" & code_g & _
                                  "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from ertabat_groh_vabaste where   code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_g='" & code_g & _
                                                                  "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' Unlike the other deletes, moshakhasat_bank compares the codes as unquoted numbers,
            ' and the typed code goes through Val. Val reads only the leading numeric part, so
            ' "12a" becomes 12 and "abc" becomes 0.
            objDbfunctions.FunQry(" delete from  moshakhasat_bank where  code_g=" & code_g & " and code_k=" & code_k & "  and code_m=" & code_m & _
                                         " and code_t=" & Val(TextBoxX1.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' AddressAll stores the code under the column names t1, g, m and k instead of code_t,
            ' code_g, code_m and code_k. The scope columns keep their usual names.
            objDbfunctions.FunQry(" delete from AddressAll where   t1='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and g='" & code_g & _
                                  "' and m='" & code_m & "' and k='" & code_k & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' db_tafsli_show is called first to reload the displayed rows after the deletes, and
            ' reset_tafsili runs after it.
            db_tafsli_show()
            reset_tafsili()
        End If
    End Sub

End Class
