' Deletes one account code, typed into TextBoxX1, under the parent codes held in code_g, code_k
' and code_m. Every query is also scoped to the set_data context fields code_a, code_sh, code_b,
' code_da and code_dy. Before deleting, it runs a chain of lookups through objDbfunctions.FunQry
' to confirm the code exists and is not referenced elsewhere. The first lookup that finds rows
' shows an error, returns focus to TextBoxX1 and stops. Only after every check passes and the user
' answers Yes are the rows deleted; then db_tafsli_show and reset_tafsili run in that order.
Option Compare Text

Imports calriro.clsCombo
Imports Chekad.clsFunction
Imports calriro.modPublic
Imports TextboxX_chekadAll
Imports comboBox_chekad900411.ComboXControl

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

#Region "Private Methods"

    ''' <summary>
    ''' Validates, checks references and then deletes the account code. It reads the form fields
    ''' code_g, code_k and code_m, which must already hold the selected parent account, and it reads
    ''' the text of TextBoxX1. Every early exit leaves the database unchanged.
    ''' </summary>
    Private Sub del_t()

        ' Trim means a box holding only spaces counts as empty, so no query is built from a blank
        ' code.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' Each of the three parent codes must be at least 1, and one failing is enough to stop.
        ' For example, code_g = 3, code_k = 0 and code_m = 5 stops here, because code_k < 1.
        If code_g < 1 Or code_k < 1 Or code_m < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Doubles every single quote so a typed apostrophe stays inside the quoted SQL literals
        ' below; for example O'1 becomes O''1. All later queries use this value except the
        ' moshakhasat_bank delete.
        Dim safe_code_t As String = Replace(Trim(TextBoxX1.Text), "'", "''")

        ' Existence check for the code under the selected parents. This is the only query in the
        ' method that also filters on salmali, taken from set_data.id_salmali, so a code that
        ' exists only under another salmali is reported as missing.
        dtab = objDbfunctions.FunQry("SELECT code_t from tafsili_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'  and  code_t ='" & safe_code_t & "' and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' Zero rows means nothing matches the entered code in the current context, so nothing is
        ' deleted.
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' Finds budget rows for this account where sum_mande is not zero. A row whose balance is
        ' exactly zero does not block the delete.
        Dim dt As DataTable = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & safe_code_t & "' and sum_mande <> 0" & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        Dim dtsan As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & safe_code_t & "'" & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        Dim dt_dstchek As DataTable = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & safe_code_t & "'" & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        ' The same sanad2 table matched through code_kd, code_gd, code_md and code_td. A row can
        ' block deletion through either column set.
        Dim dtsanad As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td='" & safe_code_t & "'" & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        Dim dtafsili_hasab2 As DataTable = objDbfunctions.FunQry("SELECT code_t  from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'  and code_t ='" & safe_code_t & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        ' Builds one UNION query over nine column sets in daryaft1, daryaft2, daryaft_daramad,
        ' nagde_vagozari_bank, daramad2 and daramad_daramad. Only the row count is used later, so
        ' a single hit in any branch blocks the delete.
        Dim str_where As String = ""
        str_where = " select code_g_daryaftkonande from daryaft1 where code_k_daryaftkonande='" & code_k & "' and code_g_daryaftkonande='" & code_g & "' and code_m_daryaftkonande='" & code_m & "' and   code_t_daryaftkonande='" & safe_code_t & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "


        ' daryaft1 is checked twice, once through its daryaftkonande columns and once through its
        ' daramad columns.
        str_where = str_where & " union select code_g_daramad from daryaft1 where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and  code_t_daramad='" & safe_code_t & "'" & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

        ' daryaft2 is checked through three column sets: h_a here, then t_a and bank in the next
        ' two branches.
        str_where = str_where & " union select code_g_h_a from daryaft2 where code_k_h_a='" & code_k & "' and code_g_h_a='" & code_g & "' and code_m_h_a='" & code_m & "' and   code_t_h_a='" & safe_code_t & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        str_where = str_where & " union select code_g_t_a from daryaft2 where code_k_t_a='" & code_k & "' and code_g_t_a='" & code_g & "' and code_m_t_a='" & code_m & "'   and  code_t_t_a='" & safe_code_t & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        str_where = str_where & " union select code_g_bank from daryaft2 where code_k_bank='" & code_k & "' and code_g_bank='" & code_g & "' and code_m_bank='" & code_m & "'  and  code_t_bank='" & safe_code_t & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        str_where = str_where & " union select code_g_daramad from daryaft_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad ='" & safe_code_t & "'" & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        ' nagde_vagozari_bank matches on the bankr-suffixed columns. The other branches use the
        ' same parent-code and context filters.
        str_where = str_where & " union select code_g_bankr from nagde_vagozari_bank where code_k_bankr='" & code_k & "' and code_g_bankr='" & code_g & "' and code_m_bankr='" & code_m & "' and code_t_bankr ='" & safe_code_t & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        str_where = str_where & " union select code_g_h_a from daramad2 where code_k_h_a='" & code_k & "' and code_g_h_a='" & code_g & "' and code_m_h_a='" & code_m & "' and code_t_h_a ='" & safe_code_t & "' " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        str_where = str_where & " union select code_g_daramad from daramad_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad ='" & safe_code_t & "'" & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "


        ' The checks run in this fixed order, and each has its own message. If a code is
        ' referenced in several places, only the first failing check below is reported.
        If dtafsili_hasab2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در تفصیلی دو استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        If dtsan.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سند حسابداری استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If


        If dtsanad.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در مرور دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()

            Exit Sub
        End If

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " دارای مانده بودجه می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        If dt_dstchek.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' The combined UNION query runs only here, after all earlier checks have passed, so it is
        ' skipped when an earlier check already blocks the delete.
        Dim dtdaryaft_kol As DataTable = objDbfunctions.FunQry(str_where, ClsFunction.DataType.DataTable)

        If dtdaryaft_kol.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' Builds a second UNION query for payroll-related tables. Each branch selects a constant
        ' from '1' to '9', but only the row count is used, so the constants do not affect the
        ' outcome.
        Dim where_p As String = ""

        ' Each branch except the last requires code_t2 = 0 or code_t2hp = 0. A row for this code
        ' with a nonzero value in that column does not block deletion.
        where_p = where_p & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & safe_code_t & "' and  code_t2 =0 " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "


        where_p = where_p & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & safe_code_t & "' and  code_t2 =0 " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "


        where_p = where_p & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & safe_code_t & "' and  code_t2 =0 " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        where_p = where_p & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & safe_code_t & "' and  code_t2 =0 " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "


        where_p = where_p & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & safe_code_t & "' and  code_t2 =0 " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        where_p = where_p & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & safe_code_t & "' and  code_t2 =0 " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "


        ' p_shobe matches on its code_k, code_g, code_m and code_t columns, but its zero filter
        ' uses code_t2hp rather than code_t2.
        where_p = where_p & "  union select '7' from p_shobe where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & safe_code_t & "' and  code_t2hp =0 " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "


        where_p = where_p & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "' and code_ghp='" & code_g & "' and code_mhp='" & code_m & "' and code_thp='" & safe_code_t & "' and  code_t2hp =0 " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        where_p = where_p & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "' and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "' and code_talalhasabh='" & safe_code_t & "' and  code_t2alalhasabh =0 " & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        ' The empty table created by New is replaced immediately by the query result on the next
        ' line.
        Dim dtp1 As New DataTable
        dtp1 = objDbfunctions.FunQry(where_p, ClsFunction.DataType.DataTable)

        ' This payroll check is the last gate before the confirmation prompt.
        If dtp1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' Only a Yes answer leads to deletion; No closes the dialog with no change. Button1 is the
        ' default button, so pressing Enter selects Yes.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBoxX1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            ' Removes the account row first. Related rows are then removed from four more tables,
            ' each through a separate FunQry call with the same parent and context filters.
            objDbfunctions.FunQry(" delete from tafsili_hasab where   code_t='" & safe_code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete from ertabat_zirgroh_vabaste where   code_t='" & safe_code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from ertabat_groh_vabaste where   code_t='" & safe_code_t & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' Unlike the other deletes, this one compares the codes as unquoted numbers and uses
            ' Val of the raw text instead of the quoted copy. Val reads only the leading numeric
            ' part, so " 12" gives 12 and "12a" also gives 12.
            objDbfunctions.FunQry(" delete from  moshakhasat_bank where  code_g=" & code_g & " and code_k=" & code_k & "  and code_m=" & code_m & " and code_t=" & Val(TextBoxX1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' AddressAll stores the codes in columns named t1, g, m and k, so the same values are
            ' mapped onto those names.
            objDbfunctions.FunQry(" delete from AddressAll where   t1='" & safe_code_t & "' and g='" & code_g & "' and m='" & code_m & "' and k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            ' Runs only after a confirmed delete, and always in this order: db_tafsli_show first,
            ' then reset_tafsili.
            db_tafsli_show()
            reset_tafsili()
        End If
    End Sub

#End Region
End Class
