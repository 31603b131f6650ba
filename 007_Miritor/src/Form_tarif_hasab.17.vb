' Deletes an account code from moein_hasab, but only when the code exists and no other table
' refers to it. del_m reads the code from TextBoxX1 and the parent codes from the form fields
' code_g and code_k. It limits every query with the code_a, code_sh, code_b, code_da and code_dy
' values from set_data. It runs a chain of lookups against tafsili_hasab, sanad2, pish_farz, the
' daryaft tables and the p_ tables, and stops with an error message at the first one that returns
' rows. Only after a Yes confirmation does it delete the account row and its rows in three linked
' tables.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form
#Region "m_codeHesab"
    ''' <summary>
    ''' Each check returns early after showing a message, and most also refocus TextBoxX1, so the
    ''' deletes at the end run only when every check passes and the user answers Yes. The queries
    ''' are built by string concatenation, and code_m_safe is the only value whose quotes are
    ''' escaped here.
    ''' </summary>
    Private Sub del_m()
        ' goal1, tafsili_1 and daramad_1 hold usage lookups, and daramad_daramad holds the union
        ' over the daryaft tables. Each is replaced by a FunQry result, so the New instances are
        ' never what gets checked.
        Dim goal1, tafsili_1, daramad_1, daramad_daramad As New DataTable
        Dim qry As String
        Dim code_m_safe As String

        ' An empty or all-blank code stops before any query runs.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBoxX1.Focus()

            Return
        End If
        ' If either parent code is below 1, for example 0, the delete is blocked. Or evaluates
        ' both sides, which makes no difference here because both are plain comparisons.
        If code_g < 1 Or code_k < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' Doubles each apostrophe so the code can sit inside a quoted SQL literal: a typed value
        ' A'1 becomes A''1. Every later query and delete uses this escaped value rather than
        ' TextBoxX1.Text.
        code_m_safe = Replace(Trim(TextBoxX1.Text), "'", "''")
        ' Existence check in moein_hasab. This is the only query in the method that also filters
        ' by set_data.id_salmali. The usage checks and deletes below match on the codes and the
        ' other set_data fields alone.
        dtab = objDbfunctions.FunQry("SELECT code_k from moein_hasab " & _
                                " where code_g ='" & code_g & "' and code_k ='" & code_k & "' and " & _
                                " code_m ='" & code_m_safe & "' and salmali=" & Trim(set_data.id_salmali.ToString) & _
                                "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        ' No matching row means the code does not exist under this parent, so nothing is deleted.
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBoxX1.Focus()
            Return
        End If

        ' Reuses dtab for rows in tafsili_hasab under this account. The result is not tested until
        ' after the three lookups below, at the first usage check.
        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab " & _
        " where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m_safe & "'   " & _
        "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


        ' Looks in sanad2 for rows with code_t = 0. This query and the next two all run before any
        ' of them is tested, so a blocked delete still pays for every query up to that point.
        goal1 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and " & _
        "code_g='" & code_g & "'and code_m='" & code_m_safe & _
        "'and  code_t =0 " & _
         " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' pish_farz is matched on the plain code_g/code_k/code_m columns with no code_t condition.
        tafsili_1 = objDbfunctions.FunQry("select code_h from pish_farz where code_k='" & code_k & "'and " & _
        "code_g='" & code_g & "'and code_m='" & code_m_safe & _
          "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' Matches sanad2 on its code_gd, code_kd and code_md columns instead of
        ' code_g/code_k/code_m. It also returns code_s, but only the row count is used.
        daramad_1 = objDbfunctions.FunQry("select code_h,code_s from sanad2 where code_kd='" & code_k & "'and " & _
       "code_gd='" & code_g & "'and code_md='" & code_m_safe & _
       "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        qry = ""

        ' UNION of seven selects over daryaft1, daryaft2, daryaft_daramad and daramad_daramad.
        ' Each branch matches the account on a different column triple, such as the
        ' _daryaftkonande, _daramad, _h_a, _t_a or _bank columns. A single row from any branch is
        ' enough to block the delete, and UNION dropping duplicates does not change whether the
        ' count is zero.
        qry = " select code_g_daryaftkonande" & _
       " from daryaft1" & _
       " where code_k_daryaftkonande='" & code_k & "'and code_g_daryaftkonande='" & code_g & "'" & _
         "and    code_m_daryaftkonande='" & code_m_safe & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & _
         " union select code_g_daramad" & _
       " from daryaft1" & _
       " where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'" & _
         "and  code_m_daramad='" & code_m_safe & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
         " union select code_g_h_a" & _
       " from daryaft2" & _
       " where code_k_h_a='" & code_k & "'and code_g_h_a='" & code_g & "'" & _
          "and    code_m_h_a='" & code_m_safe & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
         " union select code_g_t_a" & _
       " from daryaft2" & _
       " where code_k_t_a='" & code_k & "'and code_g_t_a='" & code_g & "'" & _
          "and  code_m_t_a='" & code_m_safe & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
         " union select code_g_bank" & _
       " from daryaft2" & _
       " where code_k_bank='" & code_k & "'and code_g_bank='" & code_g & "'" & _
          "and     code_m_bank='" & code_m_safe & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
             " union select code_g_daramad" & _
       " from daryaft_daramad" & _
       " where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "'" & _
          "and code_m_daramad='" & code_m_safe & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
             " union select code_g_daramad" & _
       " from daramad_daramad" & _
       " where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "'" & _
          "and code_m_daramad='" & code_m_safe & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        ' The checks run in a fixed order: tafsili_hasab, sanad2, pish_farz, sanad2 by its _d
        ' columns, the daryaft union, then the p_ tables. When a code is used in several places,
        ' only the first match in this order is reported.
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در تفصیلی یک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBoxX1.Focus()

            Return
        End If
        If goal1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سند حسابداری استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)

            TextBoxX1.Focus()
            Return
        End If
        If tafsili_1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در مقادیر پیش فرض استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)

            TextBoxX1.Focus()
            Return
        End If
        If daramad_1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در مرور دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)

            TextBoxX1.Focus()
            Return
        End If
        ' The union query is executed only here, after the four earlier checks have passed.
        daramad_daramad = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
        If daramad_daramad.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)

            TextBoxX1.Focus()
            Return
        End If
        qry = ""
        ' Nine selects tag their source with a constant '1' to '9'. p_ep_hasab appears twice
        ' because it is matched on two column sets, code_khp/ghp/mhp/thp and
        ' code_kalalhasabh/galalhasabh/malalhasabh/talalhasabh. Every branch requires its code_t
        ' or code_t-style column to be 0. UNION collapses rows with the same tag, so at most nine
        ' rows come back, and any one of them blocks the delete.
        qry = " select '1' from p_av_moarefi_kosorat" & _
                 " where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m_safe & "'" & _
                 "and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                 "  union select '2' from p_av_moarefi_mazaya" & _
                 " where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m_safe & "'" & _
                 "and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                 "  union select '3' from p_av_moarefi_taahodat" & _
                 " where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m_safe & "'" & _
                 "and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                 "  union select '4' from p_taahodat_estekhdam_hesab" & _
                 " where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m_safe & "'" & _
                 "and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                 "  union select '5' from p_mazaya_estekhdam_hesab" & _
                 " where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m_safe & "'" & _
                 "and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                 "  union select '6' from p_kosorat_estekhdam_hesab" & _
                 " where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m_safe & "'" & _
                 "and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                 "  union select '7' from p_shobe" & _
                 " where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m_safe & "'" & _
                 "and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                 "  union select '8' from p_ep_hasab" & _
                 " where code_khp='" & code_k & "'and code_ghp='" & code_g & "'and code_mhp='" & code_m_safe & "'" & _
                 "and  code_thp =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                 "  union select '9' from p_ep_hasab" & _
                 " where code_kalalhasabh='" & code_k & "'and code_galalhasabh='" & code_g & "'and code_malalhasabh='" & code_m_safe & "'" & _
                 "and  code_talalhasabh =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        ' Holds the p_ union result. A non-empty table is the last blocking check before the
        ' confirmation prompt.
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBoxX1.Focus()

            Return
        End If
        ' Any answer other than Yes skips all four deletes and the two calls that follow them.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBoxX1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The account row is removed first, then its rows in ertabat_zirgroh_vabaste,
            ' ertabat_groh_vabaste and AddressAll. Each delete is a separate FunQry call with the
            ' same code and set_data filters, and none filters by id_salmali.
            objDbfunctions.FunQry(" delete from moein_hasab" & _
                " where   code_m='" & code_m_safe & "'" & _
                " and code_g='" & code_g & "' and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete from ertabat_zirgroh_vabaste" & _
            " where   code_m='" & code_m_safe & "'" & _
            " and code_g='" & code_g & "' " & _
              " and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from ertabat_groh_vabaste" & _
            " where   code_m='" & code_m_safe & "'" & _
                " and code_g='" & code_g & "' " & _
                  " and code_k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' AddressAll names its account columns m, g and k instead of code_m, code_g and
            ' code_k, so its filter differs from the three deletes above.
            objDbfunctions.FunQry(" delete from AddressAll" & _
           " where   m='" & code_m_safe & "'" & _
               " and g='" & code_g & "'" & _
                 " and k='" & code_k & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            ' db_moein_show and reset_moein run only here, after the deletes and inside the Yes
            ' branch.
            db_moein_show()
            reset_moein()
        End If
    End Sub


#End Region




End Class
