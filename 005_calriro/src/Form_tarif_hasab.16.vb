' Removes a second-level account code from the chart of accounts, but only after confirming that
' the code exists and that no other record refers to it. The check runs in a fixed order: required
' input, existence, use by the next account level, use in vouchers, defaults and cheque records,
' use in the receipt tables, and use in the payroll tables. The first reference found stops the
' method with a message naming that use. The deletion runs only when every check passes and the
' user confirms. Option Compare Text makes string comparisons here, such as the blank check,
' text-based rather than binary.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Linq

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

#Region "Function"


    ''' <summary>
    ''' Takes the code from TextBoxX1 and the parent codes from code_g and code_k, and scopes every
    ''' query to the five set_data codes (code_a, code_sh, code_b, code_da, code_dy), so rows from
    ''' other scopes never block or receive the delete. Each failed check shows a right-aligned
    ''' error, usually returns focus to the text box, and exits without touching the database.
    ''' </summary>
    Private Sub del_m()

        ' Trim means a box holding only spaces counts as empty, so no query is built with a blank
        ' code.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' Both parent codes must be at least 1. A zero or negative value means no parent was
        ' chosen, so the method stops without giving focus to the box.
        If code_g < 1 Or code_k < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The code is trimmed and each single quote is doubled before it goes inside a quoted
        ' literal, so 12'3 becomes '12''3'. Only this existence check also filters by the fiscal
        ' year in set_data.id_salmali. The later reference checks and the deletes do not.
        dtab = objDbfunctions.FunQry("SELECT code_k from " & "moein_hasab " & " where code_g ='" & code_g & "' and code_k ='" & code_k & "' and  code_m ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' Zero rows means the code does not exist under this parent and scope, so no reference
        ' checks run.
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد حساب " + TextBoxX1.Text + " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        Dim dt3 As New DataTable
        Dim dt4 As New DataTable
        ' dtab is reused here. From this point it holds matches from tafsili_hasab, the level
        ' below this account, and the check below reads this result, not the existence result.
        dtab = objDbfunctions.FunQry("SELECT code_m from " & "tafsili_hasab " & " where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' In sanad2 only rows with code_t = 0 count, meaning voucher lines posted to this account
        ' with no lower-level code. Rows with a nonzero code_t do not block the delete through
        ' this query.
        dt1 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' The pish_farz lookup has no code_t condition, so any default-value row for the account
        ' blocks the delete.
        dt2 = objDbfunctions.FunQry("select code_h from pish_farz where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' This sanad2 lookup matches the second set of account columns (code_kd, code_gd,
        ' code_md). Its failure message refers to cheque-book review.
        dt3 = objDbfunctions.FunQry("select code_h,code_s from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        Dim str As String = ""
        ' The receipt query is only assembled here. It runs after the four earlier results have
        ' all come back empty.
        str = " select code_g_daryaftkonande from daryaft1 where code_k_daryaftkonande='" & code_k & "' and code_g_daryaftkonande='" & code_g & "' and    code_m_daryaftkonande='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        str = str & " union select code_g_daramad from daryaft1 where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and  code_m_daramad='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        ' Each UNION branch checks a different role the account can play in daryaft1, daryaft2,
        ' daryaft_daramad or daramad_daramad. Only the row count of the combined result is read,
        ' so the selected column and the duplicate removal done by UNION do not matter.
        str = str & " union select code_g_h_a from daryaft2 where code_k_h_a='" & code_k & "' and code_g_h_a='" & code_g & "' and    code_m_h_a='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        str = str & " union select code_g_t_a from daryaft2 where code_k_t_a='" & code_k & "' and code_g_t_a='" & code_g & "' and  code_m_t_a='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        str = str & " union select code_g_bank from daryaft2 where code_k_bank='" & code_k & "' and code_g_bank='" & code_g & "' and     code_m_bank='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        str = str & " union select code_g_daramad from daryaft_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        str = str & " union select code_g_daramad from daramad_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        ' The ElseIf chain reports just the first reference found, in this order: next account
        ' level, vouchers, defaults, cheque records. All four queries have already run by this
        ' point.
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " + TextBoxX1.Text + " در تفصیلی یک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub

        ElseIf dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " + TextBoxX1.Text + " در سند حسابداری استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        ElseIf dt2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " + TextBoxX1.Text + " در مقادیر پیش فرض استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        ElseIf dt3.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " + TextBoxX1.Text + " در مرور دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' Running the receipt union only after the earlier checks pass means a code already
        ' blocked above never costs this larger query.
        dt4 = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
        ' Any row from any branch stops the delete with the receipt-system message.
        If dt4.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " + TextBoxX1.Text + " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' The payroll check follows the same pattern. Each branch selects a literal tag from '1'
        ' to '9' naming its source table, but only whether any row exists is used.
        Dim qry_modul As String = ""
        ' Like the voucher check, each payroll branch counts only rows whose lower-level code is
        ' 0.
        qry_modul = qry_modul & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        qry_modul = qry_modul & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        qry_modul = qry_modul & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        qry_modul = qry_modul & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        qry_modul = qry_modul & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        qry_modul = qry_modul & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        qry_modul = qry_modul & "  union select '7' from p_shobe where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        ' p_ep_hasab is searched twice, through two separate sets of account columns (the *hp
        ' columns and the *alalhasabh columns). Either one holding this account blocks the delete.
        qry_modul = qry_modul & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "' and code_ghp='" & code_g & "' and code_mhp='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_thp =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        qry_modul = qry_modul & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "' and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_talalhasabh =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        Dim dt11 As New DataTable
        dt11 = objDbfunctions.FunQry(qry_modul, ClsFunction.DataType.DataTable)
        ' A match in any payroll table ends the method with the payroll message.
        If dt11.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " + TextBoxX1.Text + " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' Nothing is deleted until the user answers Yes. Any other answer leaves the data and the
        ' form unchanged.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " + TextBoxX1.Text + " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            ' The account row itself goes first, matched by code, parent codes and scope but not
            ' by fiscal year, so every year's row for this code in that scope is removed. FunQry
            ' is used for the delete and its return value is ignored.
            objDbfunctions.FunQry(" delete from moein_hasab where   code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' Rows in the two relationship tables that point at the removed account are deleted
            ' with the same key and scope.
            objDbfunctions.FunQry(" delete from ertabat_zirgroh_vabaste where   code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_g='" & code_g & "'  and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from ertabat_groh_vabaste where   code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_g='" & code_g & "'  and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' AddressAll names its account columns m, g and k instead of code_m, code_g and
            ' code_k. The values matched are the same.
            objDbfunctions.FunQry(" delete from AddressAll where   m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and g='" & code_g & "' and k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' db_moein_show and reset_moein run only after a confirmed delete, one right after the
            ' other.
            db_moein_show()
            reset_moein()
        End If
    End Sub
#End Region


End Class
