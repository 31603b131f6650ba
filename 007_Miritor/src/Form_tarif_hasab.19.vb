' Deletes a detail (second-level) account code typed into TextBoxX1, under the parent account path
' held in the form's code_g, code_k, code_m and code_t fields and scoped to the current context
' codes in set_data. del_t2 first checks that a code was typed, that a parent is selected and that
' the code exists. It then runs lookups against budget, accounting-voucher, cheque-book, receipt
' and payroll tables and refuses the delete if any of them still references the code. Only after
' the user confirms does it remove the code's rows from the account table and its related budget,
' grouping, bank and address tables, then refresh and reset the form's detail-account view.
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query here filters on the same key: the four parent codes, the trimmed TextBoxX1 text
    ''' with single quotes doubled, and set_data's code_a, code_sh, code_b, code_da and code_dy. A
    ''' row that matches the account path but has a different context code never blocks or is
    ''' deleted. Each failed check shows an error, puts focus back on TextBoxX1 where it makes
    ''' sense, and returns without changing anything.
    ''' </summary>
    Private Sub del_t2()

        ' Trim makes a code of only spaces count as empty. This check comes first, so no query
        ' runs without a code.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' Or, not OrElse, so all four comparisons are evaluated. Any parent level below 1 blocks
        ' the delete. For example, code_g=2, code_k=5, code_m=3, code_t=0 fails because code_t is
        ' 0. Focus is not moved here, since the missing value is the parent selection, not the
        ' text box.
        If code_g < 1 Or code_k < 1 Or code_m < 1 Or code_t < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' This is an existence check on the account table itself. It is the only query in the
        ' method that also filters on salmali, taken from set_data.id_salmali. If no row matches,
        ' the user is told the code does not exist, and none of the usage queries below are run.
        dtab = objDbfunctions.FunQry("SELECT code_t from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "'and code_m ='" & code_m & "'  and code_t ='" & code_t & "'  and code_t2 ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' All five usage lookups (budget, voucher, cheque definition, cheque review, receipts) are
        ' run before any of them is tested. Their results are then checked in a fixed order, so
        ' only the first hit is reported: receipts, then budget, voucher, cheque definition and
        ' cheque review. The payroll lookup is built and checked last.
        Dim dt_boje As DataTable
        Dim strtmp As String = ""
        ' This is the budget usage query, built as a UNION so that one row anywhere is enough. In
        ' budje_pishnahadi_daramad and budje_pishnahadi_hazinejari a row counts only if at least
        ' one of its amount columns is greater than '0'. In boje_kol a row counts only if
        ' sum_mande is non-zero. So a budget row whose amounts are all zero does not block the
        ' delete, and the later deletes then remove it with the account.
        strtmp = "select code_k from budje_pishnahadi_daramad where (mab_boje_p>'0' or mab_boje_m>'0' or mab_boje_motamem_p>'0' or mab_boje_motamem>'0') and   code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        strtmp &= " union select code_k from budje_pishnahadi_hazinejari where (mab_pishnadi>'0' or mab_mosavab>'0' or mab_motamem>'0' or mab_motamem_p>'0') and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        ' Unlike the two tables above, any matching row in
        ' budje_pishnahadi_hazineomrani_manabetamin counts, with no amount condition.
        strtmp &= " union select code_k from budje_pishnahadi_hazineomrani_manabetamin where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        strtmp &= " union select code_k from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        dt_boje = objDbfunctions.FunQry(strtmp, ClsFunction.DataType.DataTable)
        Dim dtab3 As DataTable
        ' This looks for voucher lines in sanad2 that name the account in their main account
        ' columns. A hit is reported as use in an accounting voucher.
        dtab3 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        Dim dtab1 As DataTable
        ' Any row in dasta_chek for this account counts. A hit is reported as use in a cheque-book
        ' definition.
        dtab1 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        Dim dtab2 As DataTable
        ' This queries sanad2 again, this time on the d-suffixed account columns (code_kd,
        ' code_gd, code_md, code_t2d). A hit is reported separately, as use in the cheque review.
        dtab2 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2d='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        Dim dtabD As DataTable
        strtmp = ""
        ' This is the receipt-side usage query. Each UNION part checks a different set of account
        ' columns in daryaft1, daryaft2, daryaft_daramad, nagde_vagozari_bank, daramad_daramad or
        ' daramad2. The selected column differs between parts, but only the row count of the
        ' combined result matters. daryaft1 is checked twice, once as the receiving account and
        ' once as the income account.
        strtmp = " select code_g_daryaftkonande from daryaft1 where code_k_daryaftkonande='" & code_k & "'and code_g_daryaftkonande='" & code_g & "'and code_m_daryaftkonande='" & code_m & "' and code_t_daryaftkonande ='" & code_t & "'  and  code_t2_daryaftkonande='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strtmp &= " union select code_g_daramad from daryaft1 where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'and code_m_daramad='" & code_m & "' and code_t_daramad ='" & code_t & "'  and  code_t2_daramad='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        ' daryaft2 is checked three times, once each for its _h_a, _t_a and bank column groups.
        ' The account is therefore blocked if it appears in any of those roles.
        strtmp &= " union select code_g_h_a from daryaft2 where code_k_h_a='" & code_k & "'and code_g_h_a='" & code_g & "'and code_m_h_a='" & code_m & "' and code_t_h_a ='" & code_t & "'  and  code_t2_h_a='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        strtmp &= " union select code_g_t_a from daryaft2 where code_k_t_a='" & code_k & "'and code_g_t_a='" & code_g & "'and code_m_t_a='" & code_m & "' and code_t_t_a ='" & code_t & "'  and  code_t2_t_a='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        strtmp &= " union select code_g_bank from daryaft2 where code_k_bank='" & code_k & "'and code_g_bank='" & code_g & "'and code_m_bank='" & code_m & "' and code_t_bank ='" & code_t & "'  and  code_t2_bank='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strtmp &= " union select code_g_daramad from daryaft_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'and code_m_daramad='" & code_m & "' and code_t_daramad ='" & code_t & "'  and  code_t2_daramad='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        strtmp &= " union select code_g_bankr from nagde_vagozari_bank where code_k_bankr='" & code_k & "'and code_g_bankr='" & code_g & "'and code_m_bankr='" & code_m & "' and code_t_bankr='" & code_t & "' and code_t2_bankr ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strtmp &= " union select code_g_daramad from daramad_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'and code_m_daramad='" & code_m & "' and code_t_daramad ='" & code_t & "'  and  code_t2_daramad='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strtmp &= " union select code_g_h_a from daramad2 where code_k_h_a='" & code_k & "'and code_g_h_a='" & code_g & "'and code_m_h_a='" & code_m & "' and code_t_h_a ='" & code_t & "'  and  code_t2_h_a='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        dtabD = objDbfunctions.FunQry(strtmp, ClsFunction.DataType.DataTable)
        ' This check runs before the budget check, so an account used in both places reports
        ' receipts.
        If dtabD.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' Rows in dt_boje exist only under the amount conditions of the budget query. An account
        ' that appears only in zero-amount budget rows passes this check.
        If dt_boje.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در بودجه استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        If dtab3.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سند حسابداری استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        If dtab1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در تعریف دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        If dtab2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در مرور دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        Dim strTmp1 As String = ""
        ' This is the payroll usage query. The constants '1' to '8' only give each UNION part a
        ' value. UNION removes duplicates, so the result holds at most one row per constant, and
        ' any row means the code is in use.
        strTmp1 &= " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strTmp1 &= "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strTmp1 &= "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strTmp1 &= "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strTmp1 &= "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strTmp1 &= "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strTmp1 &= "  union select '7' from p_shobe where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        ' p_ep_hasab is checked on two column groups: the _hp columns here and the alalhasab
        ' columns on the next line. Both parts select '8', so together they add at most one row.
        strTmp1 &= "  union select '8' from p_ep_hasab where code_khp='" & code_k & "'and code_ghp='" & code_g & "' and code_mhp='" & code_m & "'   and code_thp='" & code_t & "' and code_t2hp='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        strTmp1 &= "  union select '8' from p_ep_hasab where code_kalalhasabh='" & code_k & "'and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "'   and code_talalhasabh='" & code_t & "' and code_t2alalhasabh='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        ' The empty table created by New is replaced straight away by FunQry's result.
        Dim dtabp As New DataTable
        dtabp = objDbfunctions.FunQry(strTmp1, ClsFunction.DataType.DataTable)
        If dtabp.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' This confirmation is reached only after every usage check has passed. Answering anything
        ' other than Yes leaves the database and the form unchanged.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBoxX1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
            ' The delete sequence starts with the boje table, which is separate from boje_kol
            ' checked above. Each statement is a separate FunQry call using the same account path
            ' and context filter as the checks.
            objDbfunctions.FunQry(" delete from boje where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' This removes the account row itself from tafsili_hasab2. Unlike the existence check
            ' at the start, it does not filter on salmali, so matching rows for every salmali
            ' value are deleted.
            objDbfunctions.FunQry(" delete from tafsili_hasab2 where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' This clears the account's subgroup and group links in ertabat_zirgroh_vabaste and
            ' ertabat_groh_vabaste.
            objDbfunctions.FunQry(" delete from ertabat_zirgroh_vabaste where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from ertabat_groh_vabaste where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "'  and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' These remove the account's proposed-budget rows, including the zero-amount ones that
            ' were allowed past the budget check. budje_pishnahadi_hazineomrani and
            ' budje_pishnahadi_hazineomrani_amaliatproge are deleted here but were never checked
            ' for usage.
            objDbfunctions.FunQry(" delete from budje_pishnahadi_daramad where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from budje_pishnahadi_hazinejari where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani_manabetamin where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "'  and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani_amaliatproge where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "'  and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' Here the account codes are compared as unquoted numbers, and the typed code goes
            ' through Val instead of being quoted. Val reads the leading digits, so "0125" becomes
            ' 125 and "12a" becomes 12. Text with no leading digit, such as "a1", becomes 0.
            objDbfunctions.FunQry(" delete from moshakhasat_bank where  code_g=" & code_g & " and code_k=" & code_k & " and code_t=" & code_t & " and code_m=" & code_m & " and code_t2=" & Val(TextBoxX1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' AddressAll uses the column names g, k, m, t1 and t2 for the same path. It is matched
            ' numerically in the same way as moshakhasat_bank.
            objDbfunctions.FunQry(" delete from AddressAll where  g=" & code_g & " and k=" & code_k & " and t1=" & code_t & " and m=" & code_m & " and t2=" & Val(TextBoxX1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' After the deletes, the detail-account list is refreshed first and then the entry
            ' state is reset. This refresh and reset happen only on the Yes branch.
            db_tafsli2_show()
            reset_tafsili2()

        End If
    End Sub

End Class
