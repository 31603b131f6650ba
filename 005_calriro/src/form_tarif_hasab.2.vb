' Opens the dependent-group link editor for one account code at the moein, tafsili or second
' tafsili level, chosen by the selected tab, after refusing codes that are already in use. The
' handler reads the code from TextBoxX1 into the shared code_m, code_t and code_t2 fields. It
' checks the code against payroll tables, sanad2, dasta_chek, daramad_daramad and daramad2, then
' confirms the code exists at its level and, above the deepest level, has no child at the next
' level. It then bulk-inserts the missing ertabat_groh_vabaste rows for every year in dtSal and
' shows Form_tarif_hasab_Ertebat_Vabaste modally. Afterwards it sets the account's noe_vabaste
' flag from the links left active and reloads the matching grid. Option Compare Text makes the
' tab-name and empty-text comparisons below case-insensitive.
Option Compare Text
Imports System
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO.Path
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Dock
Imports Janus.Windows.EditControls
Imports Janus.Windows.CalendarCombo
Imports Janus.Windows.UI.StatusBar
Imports Janus.Windows.GridEX.EditControls

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

#Region "کد حساب "

    ''' <summary>
    ''' Every failed check shows a message and leaves with Exit Sub before anything is written. The
    ''' only writes are the bulk copy, whatever the dialog saves, and the noe_vabaste update at the
    ''' end, so a refused code changes nothing in the database.
    ''' </summary>
    Private Sub ButtonX4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Try
            '----------------------
            Dim dtr_code_m_vabaste As New DataTable
            ' dtr_code_m_vabaste holds the moein_hasab rows already flagged noe_vabaste='1' for
            ' the current code path. It is read from the code fields as they stand before
            ' TextBoxX1 is parsed below. Every later usage check requires this table to be empty,
            ' so an account already flagged skips them all. Example: code_m=5, code_t=0 and
            ' code_t2=0 run this first query; with code_m=0 none of the three runs, the table
            ' stays empty, and every check applies.
            If code_m > 0 And code_t = 0 And code_t2 = 0 Then
                dtr_code_m_vabaste = objDbfunctions.FunQry(" select * from  moein_hasab   where noe_vabaste='1' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            End If
            ' Same lookup, still against moein_hasab, with code_t added to the filter for a
            ' tafsili-level account.
            If code_m > 0 And code_t > 0 And code_t2 = 0 Then
                dtr_code_m_vabaste = objDbfunctions.FunQry(" select * from  moein_hasab   where noe_vabaste='1' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            End If
            ' Deepest level, where code_t2 is matched as well. The three conditions exclude one
            ' another, so at most one of these queries runs.
            If code_m > 0 And code_t > 0 And code_t2 > 0 Then
                dtr_code_m_vabaste = objDbfunctions.FunQry(" select * from  moein_hasab   where noe_vabaste='1' and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            End If

            ' On the moein tab the code under test is TextBoxX1. code_m takes its numeric value
            ' through Val, so "12a" becomes 12, while the SQL below uses the trimmed raw text with
            ' single quotes doubled. Each union branch returns a constant label only when a
            ' payroll table references this k/g/m with code_t = 0. Only the row count is read, so
            ' which label comes back does not matter.
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                code_m = Val(TextBoxX1.Text)
                Dim qry_modul As String = ""
                qry_modul = qry_modul & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '7' from p_shobe where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                ' p_ep_hasab is tested twice: once through its code_*hp columns and once, on the
                ' next line, through its code_*alalhasabh columns. A match in either column family
                ' counts as use.
                qry_modul = qry_modul & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "' and code_ghp='" & code_g & "' and code_mhp='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_thp =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "' and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_talalhasabh =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

                Dim dtr_modul As New DataTable
                dtr_modul = objDbfunctions.FunQry(qry_modul, ClsFunction.DataType.DataTable)
                ' Any payroll hit blocks the action unless the account is already flagged
                ' noe_vabaste='1'. Focus goes back to TextBoxX1 so the user can change the code.
                If dtr_modul.Rows.Count > 0 And dtr_code_m_vabaste.Rows.Count = 0 Then
                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Sub
                End If
            End If
            ' Tafsili tab: the entered code is code_t under the current code_m. Payroll rows must
            ' have code_t2 = 0, so only references to this tafsili code itself, not to a
            ' second-level child, are counted.
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                code_t = Val(TextBoxX1.Text)
                Dim qry_modul As String = ""
                qry_modul = qry_modul & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '7' from p_shobe where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                ' As on the moein tab, p_ep_hasab is matched through the hp columns here and
                ' through the alalhasabh columns on the next line.
                qry_modul = qry_modul & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "' and code_ghp='" & code_g & "' and code_mhp='" & code_m & "' and code_thp='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t2hp =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "' and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "' and code_talalhasabh='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  code_t2alalhasabh =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

                Dim dtr_modul As New DataTable
                dtr_modul = objDbfunctions.FunQry(qry_modul, ClsFunction.DataType.DataTable)
                If dtr_modul.Rows.Count > 0 And dtr_code_m_vabaste.Rows.Count = 0 Then
                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Sub
                End If
            End If
            ''----------------
            If TabControl1.SelectedTab.Name = "TabItem22" Then
                ' Second-tafsili tab: code_t2 comes from TextBoxX1 and all five code levels are
                ' matched exactly, so no zero filter is needed.
                code_t2 = Val(TextBoxX1.Text)
                Dim qry_modul As String = ""
                qry_modul = qry_modul & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '7' from p_shobe where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                qry_modul = qry_modul & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "' and code_ghp='" & code_g & "' and code_mhp='" & code_m & "'   and code_thp='" & code_t & "' and code_t2hp='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                ' Both p_ep_hasab branches on this tab return label '8'. UNION merges equal
                ' labels, which makes no difference here because only whether any row comes back
                ' is tested.
                qry_modul = qry_modul & "  union select '8' from p_ep_hasab where code_kalalhasabh='" & code_k & "' and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "'   and code_talalhasabh='" & code_t & "' and code_t2alalhasabh='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

                Dim dtr_modul As New DataTable
                dtr_modul = objDbfunctions.FunQry(qry_modul, ClsFunction.DataType.DataTable)
                ' Same blocking rule as on the other tabs; the message reports the code as used in
                ' the payroll system.
                If dtr_modul.Rows.Count > 0 And dtr_code_m_vabaste.Rows.Count = 0 Then
                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Sub
                End If
            End If
            ''-----------------------
            Dim dtr_sanad2 As New DataTable
            Dim dtr_dasta_chek As New DataTable
            Dim dtr_daramad_daramad As New DataTable
            Dim dtr_daramad2 As New DataTable
            Dim salmali As String = ""
            '-------------------
            If ((set_narmafzar.NoeMali = 1) Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True)) And set_data.salmali >= 1399 Then
                salmali = " and salmali='" & set_data.id_salmali & "' "
                ' Selects documents (code_h) that carry this account only on lines with
                ' code_goroh='0'. The NOT IN removes any document that also has a line for the
                ' same account with a nonzero code_goroh. Example: document 40, with lines of
                ' code_goroh 0 and 7, is excluded; document 41, with only code_goroh 0 lines, is
                ' kept and will block.
                dtr_sanad2 = ParamTable("select code_h from sanad2 where code_k=@code_k and salmali=@salmali and code_g=@code_g and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_goroh='0' and code_h not in (select code_h from sanad2 where code_k=@code_k and salmali=@salmali and code_g=@code_g and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_goroh<>'0')", "@code_k", code_k, "@code_g", code_g, "@code_m", code_m, "@code_t", code_t, "@code_t2", code_t2)
            Else
                ' For the two code_g values CodeGDaramad and CodeGHazine the search is limited to
                ' the current year id_salmali. For any other code_g, sanad2 is searched across all
                ' years with the same code_goroh rule.
                If code_g = CodeGDaramad Or code_g = CodeGHazine Then
                    dtr_sanad2 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' " & " and salmali='" & set_data.id_salmali & "' " & " and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "' " & " and " & "  code_t2='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_goroh='0' and code_h not in (select code_h from sanad2 where code_k='" & code_k & "'" & " and salmali='" & set_data.id_salmali & "' " & "  and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "' " & " and " & "  code_t2='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_goroh<>'0')", ClsFunction.DataType.DataTable)
                Else
                    dtr_sanad2 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'" & " and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "' " & " and " & "  code_t2='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_goroh='0' and code_h not in (select code_h from sanad2 where code_k='" & code_k & "'" & " and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "' " & " and " & "  code_t2='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_goroh<>'0')", ClsFunction.DataType.DataTable)
                End If
            End If
            ' The same year rule sets the scope of the next three lookups. The first covers
            ' checkbook definitions in dasta_chek. The second covers sanad2 lines naming the
            ' account in their *d columns with code_zirgoroh_d='0', and its result is held in
            ' dtr_daramad_daramad. The third covers daramad_daramad rows naming it in the
            ' *_daramad columns with code_zv_daramad='0', and its result is held in dtr_daramad2.
            If code_g = CodeGDaramad Or code_g = CodeGHazine Then
                dtr_dasta_chek = objDbfunctions.FunQry("select * from dasta_chek where  salmali='" & set_data.id_salmali & "' " & " and code_k='" & code_k & "'" & " and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'" & "  and  code_t2='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                dtr_daramad_daramad = objDbfunctions.FunQry("select code_h,code_s from sanad2 where  salmali='" & set_data.id_salmali & "' " & " and code_kd='" & code_k & "'" & " and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td ='" & code_t & "'" & "  and  code_t2d='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_zirgoroh_d='0' ", ClsFunction.DataType.DataTable)
                dtr_daramad2 = objDbfunctions.FunQry("select * from daramad_daramad where  salmali='" & set_data.id_salmali & "' " & " and code_k_daramad='" & code_k & "'" & " and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad ='" & code_t & "'" & "  and  code_t2_daramad='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_zv_daramad='0'  ", ClsFunction.DataType.DataTable)
            Else
                dtr_dasta_chek = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'" & " and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'" & "  and  code_t2='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                dtr_daramad_daramad = objDbfunctions.FunQry("select code_h,code_s from sanad2 where code_kd='" & code_k & "'" & " and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td ='" & code_t & "'" & "  and  code_t2d='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_zirgoroh_d='0' ", ClsFunction.DataType.DataTable)
                dtr_daramad2 = objDbfunctions.FunQry("select * from daramad_daramad where code_k_daramad='" & code_k & "'" & " and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad ='" & code_t & "'" & "  and  code_t2_daramad='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_zv_daramad='0'  ", ClsFunction.DataType.DataTable)
            End If
            ' First blocking check: a daramad_daramad reference, reported as use in the receipt
            ' system. dtr_daramad2 is overwritten with the daramad2 lookup right after this, so
            ' this test must run before that reassignment.
            If dtr_daramad2.Rows.Count > 0 And dtr_code_m_vabaste.Rows.Count = 0 Then
                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' daramad2 references the account through its *_t_a columns, with the same year
            ' scoping as above.
            If code_g = CodeGDaramad Or code_g = CodeGHazine Then
                dtr_daramad2 = objDbfunctions.FunQry("select * from daramad2 where   salmali='" & set_data.id_salmali & "' " & " and  code_k_t_a='" & code_k & "'" & " and code_g_t_a='" & code_g & "' and code_m_t_a='" & code_m & "' and code_t_t_a ='" & code_t & "'" & "  and  code_t2_t_a='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Else
                dtr_daramad2 = objDbfunctions.FunQry("select * from daramad2 where code_k_t_a='" & code_k & "'" & " and code_g_t_a='" & code_g & "' and code_m_t_a='" & code_m & "' and code_t_t_a ='" & code_t & "'" & "  and  code_t2_t_a='" & code_t2 & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            End If
            ' The checks run in a fixed order and the first hit decides the message. The order is
            ' daramad_daramad and then daramad2 (receipt system), sanad2 (accounting document),
            ' the sanad2 *d columns (check receiver), and finally dasta_chek (checkbook
            ' definition). Unlike the payroll checks, none of these moves focus to TextBoxX1.
            If dtr_daramad2.Rows.Count > 0 And dtr_code_m_vabaste.Rows.Count = 0 Then
                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Blocks when some document uses the account only on code_goroh '0' lines.
            If dtr_sanad2.Rows.Count > 0 And dtr_code_m_vabaste.Rows.Count = 0 Then
                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سند حسابداری استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Blocks when sanad2 names the account as the receiving side in its *d columns.
            If dtr_daramad_daramad.Rows.Count > 0 And dtr_code_m_vabaste.Rows.Count = 0 Then
                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در دریافت کننده چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Blocks when a checkbook definition is tied to the account.
            If dtr_dasta_chek.Rows.Count > 0 And dtr_code_m_vabaste.Rows.Count = 0 Then
                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در تعریف دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Existence and leaf checks for the moein tab. TextBoxX9 must also be non-empty. The
            ' code must exist in moein_hasab for the current year, and a moein code that already
            ' has tafsili_hasab rows under it is refused.
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                If Trim(TextBoxX9.Text) = "" Or Trim(TextBoxX1.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                Else
                    ' dtab is not declared in this handler, so the table it receives is shared
                    ' beyond it; only its row count is read here. These lookups are restricted to
                    ' set_data.id_salmali, unlike several of the usage checks above.
                    dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX1.Focus()
                        Exit Sub
                    End If
                    '----------------------
                    dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    ' A row in tafsili_hasab means the moein code already has tafsili children, so
                    ' the action stops with a message about use in tafsili one.
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "کد حساب در تفصیلی یک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX1.Focus()
                        Exit Sub
                    End If
                    '---------------------
                    code_m = Val(TextBoxX1.Text)
                End If
            End If
            '------------------
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                ' Tafsili tab: TextBoxX8 and TextBoxX1 must be filled. The code must exist in
                ' tafsili_hasab under the current code_m, and tafsili_hasab2 must hold no child
                ' for it.
                If Trim(TextBoxX8.Text) = "" Or Trim(TextBoxX1.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد  را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                Else
                    dtab = objDbfunctions.FunQry("SELECT code_t from tafsili_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'  and  code_t ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX1.Focus()
                        Exit Sub
                    End If
                    '---------------------
                    dtab = objDbfunctions.FunQry("SELECT code_t from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'  and  code_t ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "کد حساب در تفصیلی دو  استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX1.Focus()
                        Exit Sub
                    End If
                    ' code_t is set again from the validated text; it already received the same
                    ' Val at the top of the handler.
                    code_t = Val(TextBoxX1.Text)
                End If
            End If
            ''------------------
            If TabControl1.SelectedTab.Name = "TabItem22" Then
                ' Second-tafsili tab: TextBoxX12 and TextBoxX1 must be filled and the code must
                ' exist in tafsili_hasab2. This is the deepest level, so there is no child check.
                If Trim(TextBoxX12.Text) = "" Or Trim(TextBoxX1.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                Else
                    dtab = objDbfunctions.FunQry("SELECT code_t from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'  and code_t ='" & code_t & "'  and code_t2 ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX1.Focus()
                        Exit Sub
                    End If
                    code_t2 = Val(TextBoxX1.Text)
                End If
            End If
            ''---------------
            Dim dt_ertebat_groh_vabaste As New DataTable
            ' From here on, code_m, code_t and code_t2 describe the account whose links are
            ' edited; on the moein tab, code_t and code_t2 keep the values they already held. The
            ' salmali='-1000' filter serves to obtain a DataTable with the ertabat_groh_vabaste
            ' columns in select-list order. Rows are added to it, and every row it holds is
            ' bulk-copied below.
            dt_ertebat_groh_vabaste = objDbfunctions.FunQry("select salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy from  ertabat_groh_vabaste where salmali='-1000'", ClsFunction.DataType.DataTable)

            ' For each year in dtSal (year id in column 0), finds the groh_vabaste groups that
            ' have no ertabat_groh_vabaste row yet for this account and year. Groups already
            ' linked for that year are skipped, and DISTINCT prevents repeats within a year, so
            ' existing links are not duplicated.
            For i = 0 To dtSal.Rows.Count - 1
                Dim dtr_ert_z_mo_v As New DataTable
                ' Val turns the year id into a number, which is embedded without quotes in the
                ' salmali filter of the subquery.
                dtr_ert_z_mo_v = objDbfunctions.FunQry(" select distinct code_m from groh_vabaste where code_m not in (select code_groh from ertabat_groh_vabaste  where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "' and salmali=" & Val(dtSal.Rows(i).Item(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable)
                If dtr_ert_z_mo_v.Rows.Count > 0 Then
                    For ij = 0 To dtr_ert_z_mo_v.Rows.Count - 1
                        ' Values are added by position and must follow the select list used to
                        ' build the table: salmali, code_groh, code_g, code_k, code_m, code_t,
                        ' code_t2, ertabat, code_h, and the five organisation codes. New links
                        ' start with ertabat 0, and code_h is the trimmed full code from
                        ' code_hasab. Example: with two years in dtSal, groups 1, 2 and 3, and
                        ' year A already linked to group 1, year A adds groups 2 and 3 and year B
                        ' adds all three, five rows in total.
                        dt_ertebat_groh_vabaste.Rows.Add(Val(dtSal.Rows(i).Item(0).ToString), Val(dtr_ert_z_mo_v.Rows(ij).Item(0).ToString), code_g, code_k, code_m, code_t, code_t2, 0, Trim(code_hasab(code_g, code_k, code_m, code_t, code_t2)), set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
                    Next
                End If
            Next
            ' The bulk copy is skipped when nothing is missing. With no ColumnMappings,
            ' SqlBulkCopy maps columns by ordinal, so the DataTable column order must match the
            ' destination table. The copy uses set_data.con, a 600-second timeout and batches of
            ' 1000 rows.
            If dt_ertebat_groh_vabaste.Rows.Count > 0 Then
                Using bulkCopy = New SqlBulkCopy(connection:=Fensaro.set_data.con)
                    bulkCopy.BulkCopyTimeout = 600
                    bulkCopy.DestinationTableName = "ertabat_groh_vabaste"
                    bulkCopy.BatchSize = 1000
                    bulkCopy.WriteToServer(dt_ertebat_groh_vabaste)
                End Using
            End If
            ' The dialog is reached through its default form instance. The five code fields and
            ' the display texts (the full code and the name from TextBoxX2) are set before
            ' ShowDialog. ShowDialog blocks until the user closes the dialog, so the queries that
            ' follow see whatever the dialog saved.
            Form_tarif_hasab_Ertebat_Vabaste.code_g = code_g
            Form_tarif_hasab_Ertebat_Vabaste.code_k = code_k
            Form_tarif_hasab_Ertebat_Vabaste.code_m = code_m
            Form_tarif_hasab_Ertebat_Vabaste.code_t = code_t
            Form_tarif_hasab_Ertebat_Vabaste.code_t2 = code_t2
            Form_tarif_hasab_Ertebat_Vabaste.TextBoxX1.Text = Trim(code_hasab(code_g, code_k, code_m, code_t, code_t2))
            Form_tarif_hasab_Ertebat_Vabaste.TextBoxX2.Text = Trim(TextBoxX2.Text)
            Form_tarif_hasab_Ertebat_Vabaste.ShowDialog()
            '------------------

            '------------------  گروه وابسته
            dt1 = objDbfunctions.FunQry("select code_groh,name_m,ertabat from ertabat_groh_vabaste_show where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and ertabat='1' and code_groh not in (select code_m from  groh_vabaste where gofl='1' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')  ", ClsFunction.DataType.DataTable)
            '------------------  زیر گروه وابسته
            dtr_sanad2 = objDbfunctions.FunQry("select code_groh from ertabat_zirgroh_vabaste where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and ertabat='1' and (cast(code_groh as char(10))+'/' + cast(code_zirgroh as char(10))) not in (select (cast(code_groh as char(10))+'/' + cast(code_m as char(10))) from  zirgroh_vabaste where gofl='1' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')  ", ClsFunction.DataType.DataTable)
            '-----------
            Dim code_text As Integer = Val(TextBoxX1.Text)
            ' At this point dt1 holds active links (ertabat='1') to groups not locked by gofl='1'.
            ' dtr_sanad2, reused here, holds active subgroup links whose group/subgroup pair is
            ' not locked; both sides build the pair as cast(... as char(10)) + '/' + cast(... as
            ' char(10)), so group 12, subgroup 3 is padded the same way on each side. If either
            ' set has rows the moein account gets noe_vabaste='1', otherwise '0', and the moein
            ' grid is reloaded. This update is not limited by salmali.
            If code_m > 0 And code_t = 0 And code_t2 = 0 Then
                If dt1.Rows.Count > 0 Or dtr_sanad2.Rows.Count > 0 Then
                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Else
                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='0' where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                End If
                db_moein_show()
            End If
            ' Tafsili level: the same rule is written to tafsili_hasab, and db_tafsli_show reloads
            ' its grid.
            If code_m > 0 And code_t > 0 And code_t2 = 0 Then
                If dt1.Rows.Count > 0 Or dtr_sanad2.Rows.Count > 0 Then
                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Else
                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='0' where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                End If
                db_tafsli_show()
            End If
            ' Second-tafsili level: the flag goes to tafsili_hasab2 and db_tafsli2_show reloads
            ' it. The three level conditions exclude one another, so at most one table is updated.
            If code_m > 0 And code_t > 0 And code_t2 > 0 Then
                If dt1.Rows.Count > 0 Or dtr_sanad2.Rows.Count > 0 Then
                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Else
                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='0' where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                End If
                db_tafsli2_show()
            End If
            ' TextBoxX1 is restored to the number captured after the dialog, held as an Integer,
            ' so leading zeros and trailing text are dropped; "007" comes back as 7.
            TextBoxX1.Clear()
            TextBoxX1.Text = code_text
            ' Disposing the default instance makes the next access to
            ' Form_tarif_hasab_Ertebat_Vabaste create a new form with fresh fields. This step is
            ' skipped whenever an earlier check exits or an exception is thrown.
            Form_tarif_hasab_Ertebat_Vabaste.Dispose()
        Catch ex As Exception
            ' Any exception that reaches here is only shown by its message. Rows already
            ' bulk-copied and flags already updated stay in place, because nothing in this handler
            ' runs inside a transaction.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

#End Region

End Class
