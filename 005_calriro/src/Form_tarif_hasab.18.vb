' Deletes a second-level detail account, whose code_t2 is typed into TextBoxX1, under the parent
' codes code_g, code_k, code_m and code_t. Every query is also scoped by set_data.code_a, code_sh,
' code_b, code_da and code_dy. del_t2 first checks the input and confirms the row exists in
' tafsili_hasab2. It then looks for references in budget, voucher, cheque-book, receipt and
' payroll tables, and stops with an error message at the first kind of reference it finds. Only
' when every check passes and the user answers Yes does it delete the account's rows from a fixed
' list of tables and refresh the form through db_tafsli2_show and reset_tafsili2. Option Compare
' Text makes the string equality tests in this file compare as text, ignoring case.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Janus.Data
Imports Janus.Windows.GridEX
Imports System.Windows.Forms


Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed check shows an error through Pmsgbox, returns focus to TextBoxX1 where it
    ''' applies, and exits, so nothing is deleted unless the method reaches the confirmation prompt.
    ''' </summary>
    Private Sub del_t2()
        ' Trim makes an input of only spaces count as empty, so "   " is rejected here the same as
        ' "".
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' All four parent codes must be at least 1; a value of 0 in any of them, for example
        ' code_t = 0 with the others set, blocks the delete before any query runs.
        If code_g < 1 Or code_k < 1 Or code_m < 1 Or code_t < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Existence check on the same key used by every later query, plus salmali matched against
        ' set_data.id_salmali. Doubling single quotes in the typed code keeps it inside its SQL
        ' literal, so O'1 is sent as 'O''1'. The result is stored in dtab, which other methods of
        ' the form can also see.
        dtab = objDbfunctions.FunQry("SELECT code_t from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'  and code_t ='" & code_t & "'  and code_t2 ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' No matching row means there is nothing to delete under this parent and scope, so the
        ' user is told the code does not exist.
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Me.TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()

            Exit Sub
        End If
        Dim str As String
        ' Budget usage, part one: income proposal rows count only when at least one of the four
        ' amount columns is above '0', so rows with all amounts at zero do not block the delete.
        str = "select code_k from budje_pishnahadi_daramad where (mab_boje_p>'0' or mab_boje_m>'0' or mab_boje_motamem_p>'0' or mab_boje_motamem>'0') and   code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "' and code_t ='" & Me.code_t & "'  and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"

        ' Current-expense proposal rows are likewise counted only when one of their four amount
        ' columns is above '0'.
        str = str & " union select code_k from budje_pishnahadi_hazinejari where (mab_pishnadi>'0' or mab_mosavab>'0' or mab_motamem>'0' or mab_motamem_p>'0') and code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "' and code_t ='" & Me.code_t & "'  and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"

        ' Capital-expense funding rows count as usage whatever their amounts, because this branch
        ' has no amount filter.
        str = str & " union select code_k from budje_pishnahadi_hazineomrani_manabetamin where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "' and code_t ='" & Me.code_t & "'  and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"

        ' boje_kol rows block the delete only while sum_mande is nonzero; a row whose balance nets
        ' to 0 is ignored.
        str = str & " union select code_k from boje_kol where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "' and code_t ='" & Me.code_t & "'  and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        Dim dt_boje As DataTable
        ' UNION merges all four budget sources into one result, and later code only tests whether
        ' its row count is above zero.
        dt_boje = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)

        Dim dt_sanad2 As DataTable
        ' Voucher lines in sanad2 that carry this account in the plain code columns.
        dt_sanad2 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "' and code_t ='" & Me.code_t & "'  and   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        Dim dt_dasta_chek As DataTable

        ' Cheque-book definitions for this account. All columns are fetched, but only the row
        ' count is used.
        dt_dasta_chek = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "' and code_t ='" & Me.code_t & "'  and  code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        Dim dt_mor_dasta_chek As DataTable
        ' A second pass over sanad2, matching the account through the d-suffixed columns code_kd,
        ' code_gd, code_md and code_t2d, while code_t is still matched on the plain column.
        dt_mor_dasta_chek = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & Me.code_k & "' and code_gd='" & Me.code_g & "' and code_md='" & Me.code_m & "' and code_t ='" & Me.code_t & "'  and  code_t2d='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


        Dim sql_ As String
        Dim dt_daryaft As DataTable
        Dim dt_sistem_hoghogh As DataTable

        sql_ = ""

        ' Receipt-system usage is gathered into one UNION query. Each branch matches the account
        ' against one group of role-specific columns, such as the receiver columns of daryaft1,
        ' and returns that group's code_g column, so any match yields a row.
        sql_ = " select code_g_daryaftkonande from daryaft1 where code_k_daryaftkonande='" & Me.code_k & "' and code_g_daryaftkonande='" & Me.code_g & "' and code_m_daryaftkonande='" & Me.code_m & "' and code_t_daryaftkonande ='" & Me.code_t & "'  and  code_t2_daryaftkonande='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "


        ' Same account matched against the income columns of daryaft1.
        sql_ = sql_ & " union select code_g_daramad from daryaft1 where code_k_daramad='" & Me.code_k & "' and code_g_daramad='" & Me.code_g & "' and code_m_daramad='" & Me.code_m & "' and code_t_daramad ='" & Me.code_t & "'  and  code_t2_daramad='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        ' daryaft2 is searched under three separate column groups, the _h_a, _t_a and _bank
        ' columns, one branch each.
        sql_ = sql_ & " union select code_g_h_a from daryaft2 where code_k_h_a='" & Me.code_k & "' and code_g_h_a='" & Me.code_g & "' and code_m_h_a='" & Me.code_m & "' and code_t_h_a ='" & Me.code_t & "'  and  code_t2_h_a='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        sql_ = sql_ & " union select code_g_t_a from daryaft2 where code_k_t_a='" & Me.code_k & "' and code_g_t_a='" & Me.code_g & "' and code_m_t_a='" & Me.code_m & "' and code_t_t_a ='" & Me.code_t & "'  and  code_t2_t_a='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        sql_ = sql_ & " union select code_g_bank from daryaft2 where code_k_bank='" & Me.code_k & "' and code_g_bank='" & Me.code_g & "' and code_m_bank='" & Me.code_m & "' and code_t_bank ='" & Me.code_t & "'  and  code_t2_bank='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        ' Income columns of daryaft_daramad, then the bankr columns of nagde_vagozari_bank.
        sql_ = sql_ & " union select code_g_daramad from daryaft_daramad where code_k_daramad='" & Me.code_k & "' and code_g_daramad='" & Me.code_g & "' and code_m_daramad='" & Me.code_m & "' and code_t_daramad ='" & Me.code_t & "'  and  code_t2_daramad='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
        sql_ = sql_ & " union select code_g_bankr from nagde_vagozari_bank where code_k_bankr='" & Me.code_k & "' and code_g_bankr='" & Me.code_g & "' and code_m_bankr='" & Me.code_m & "' and code_t_bankr='" & Me.code_t & "' and code_t2_bankr ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        ' Income-side tables daramad_daramad and daramad2 end the receipt query, with the same
        ' scope filters as every branch.
        sql_ = sql_ & " union select code_g_daramad from daramad_daramad where code_k_daramad='" & Me.code_k & "' and code_g_daramad='" & Me.code_g & "' and code_m_daramad='" & Me.code_m & "' and code_t_daramad ='" & Me.code_t & "'  and  code_t2_daramad='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql_ = sql_ & " union select code_g_h_a from daramad2 where code_k_h_a='" & Me.code_k & "' and code_g_h_a='" & Me.code_g & "' and code_m_h_a='" & Me.code_m & "' and code_t_h_a ='" & Me.code_t & "'  and  code_t2_h_a='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        ' The receipt query runs after the budget, voucher and cheque queries have already run,
        ' yet its result is tested first. When several kinds of usage exist, the user sees only
        ' the receipt message.
        dt_daryaft = objDbfunctions.FunQry(sql_, ClsFunction.DataType.DataTable)
        If dt_daryaft.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Me.TextBoxX1.Text & " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' Budget usage is reported next, using the four-way UNION built earlier.
        If dt_boje.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Me.TextBoxX1.Text & " در بودجه استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' Any sanad2 line on the plain columns blocks the delete with the accounting-voucher
        ' message.
        If dt_sanad2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Me.TextBoxX1.Text & " در سند حسابداری استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' A cheque-book definition for the account blocks the delete.
        If dt_dasta_chek.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Me.TextBoxX1.Text & " در تعریف دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' A sanad2 line matched through the d-suffixed columns blocks the delete with the
        ' cheque-book review message.
        If dt_mor_dasta_chek.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Me.TextBoxX1.Text & " در مرور دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If


        sql_ = ""
        ' Payroll usage is checked last. This query is built and run only after all earlier checks
        ' pass. The literals '1' to '8' only label which table matched; only the row count is
        ' read.
        sql_ = sql_ & " select '1' from p_av_moarefi_kosorat where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "'  and code_t='" & Me.code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        ' The benefit and commitment introduction tables follow the same column layout as the
        ' deductions table above.
        sql_ = sql_ & "  union select '2' from p_av_moarefi_mazaya where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "'   and code_t='" & Me.code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql_ = sql_ & "  union select '3' from p_av_moarefi_taahodat where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "'   and code_t='" & Me.code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        ' The three p_*_estekhdam_hesab tables use the standard code_k, code_g, code_m, code_t and
        ' code_t2 columns.
        sql_ = sql_ & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "'   and code_t='" & Me.code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql_ = sql_ & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "'   and code_t='" & Me.code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql_ = sql_ & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "'   and code_t='" & Me.code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        ' p_shobe is matched on the standard account columns as well.
        sql_ = sql_ & "  union select '7' from p_shobe where code_k='" & Me.code_k & "' and code_g='" & Me.code_g & "' and code_m='" & Me.code_m & "'   and code_t='" & Me.code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        ' p_ep_hasab holds the account in two column groups, the hp columns here and the
        ' alalhasabh columns in the next branch. Both branches return '8', so UNION folds them
        ' into a single row when both match.
        sql_ = sql_ & "  union select '8' from p_ep_hasab where code_khp='" & Me.code_k & "' and code_ghp='" & Me.code_g & "' and code_mhp='" & Me.code_m & "'   and code_thp='" & Me.code_t & "' and code_t2hp='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql_ = sql_ & "  union select '8' from p_ep_hasab where code_kalalhasabh='" & Me.code_k & "' and code_galalhasabh='" & Me.code_g & "' and code_malalhasabh='" & Me.code_m & "'   and code_talalhasabh='" & Me.code_t & "' and code_t2alalhasabh='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        ' The fresh DataTable is replaced by the table FunQry returns on the next line.
        dt_sistem_hoghogh = New DataTable
        dt_sistem_hoghogh = objDbfunctions.FunQry(sql_, ClsFunction.DataType.DataTable)
        ' Any payroll reference stops the delete with the payroll-system message.
        If dt_sistem_hoghogh.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Me.TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If



        ' Only a Yes answer to the YesNo prompt leads to the deletes. Any other answer leaves the
        ' data and the form unchanged.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & Me.TextBoxX1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            ' Deletes run one after another as separate FunQry calls in this order, each on the
            ' same key and scope. boje is cleared here even though the usage check only looked at
            ' boje_kol rows with a nonzero sum_mande.
            objDbfunctions.FunQry(" delete from boje where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            ' Removes the account row itself from tafsili_hasab2, the same table the existence
            ' check read.
            objDbfunctions.FunQry(" delete from tafsili_hasab2 where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


            ' Clears the account from both relation tables, ertabat_zirgroh_vabaste and
            ' ertabat_groh_vabaste.
            objDbfunctions.FunQry(" delete from ertabat_zirgroh_vabaste where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete from ertabat_groh_vabaste where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "'  and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


            ' Budget proposal rows are deleted without an amount filter. These are the zero-amount
            ' rows that the usage check let through.
            objDbfunctions.FunQry(" delete from budje_pishnahadi_daramad where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


            objDbfunctions.FunQry(" delete from budje_pishnahadi_hazinejari where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            ' The three budje_pishnahadi_hazineomrani tables are all cleared, including the two
            ' that the usage check never queried.
            objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani_manabetamin where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "'  and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani_amaliatproge where   code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_t='" & code_t & "'  and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


            ' Unlike the other deletes, this one compares the codes as numbers. The typed text
            ' goes through Val, so "0012" becomes 12 and "12a" also becomes 12, because Val stops
            ' at the first character that is not part of a number.
            objDbfunctions.FunQry(" delete from moshakhasat_bank where  code_g=" & Me.code_g & " and code_k=" & Me.code_k & " and code_t=" & Me.code_t & " and code_m=" & Me.code_m & " and code_t2=" & Val(TextBoxX1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' AddressAll names its key columns g, k, m, t1 and t2, and uses the same numeric Val
            ' form as the line above.
            objDbfunctions.FunQry(" delete from AddressAll where  g=" & Me.code_g & " and k=" & Me.code_k & " and t1=" & Me.code_t & " and m=" & Me.code_m & " and t2=" & Val(TextBoxX1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' The detail-account list is reloaded from the database first, and reset_tafsili2 runs
            ' after it, so the deleted code no longer shows in the grid when the form is reset.
            db_tafsli2_show()
            reset_tafsili2()

        End If

    End Sub

End Class
