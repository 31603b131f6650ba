' When the form is shown, it resets itself, copies a record number into t1 from whichever of two
' other forms is on screen, and then redefines the database view print_nagdevagozarii_show in one
' of two shapes. The shape depends on whether samat has a row flagged sabtdaramad='1' for the
' current scope codes code_a, code_sh, code_b, code_da and code_dy. Keyboard shortcuts send the
' user to reset, delelet, the filter dialog, b_sabt and sabt. Closing is refused while t1 and t7
' are filled but t3 is empty. sabt1 writes the header fields back to nagde_vagozari_daryafty1,
' keyed by the same scope codes. Option Compare Text makes string comparisons here, such as the
' Trim checks in FormClosing, use text order, so they ignore case.
Option Compare Text
Imports System.Data.SqlClient


Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form


    Private Sub Form_Kh_Nagd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' reset() runs before t1 is filled below, so the number taken from the other form is
        ' written after anything reset sets.
        reset()


        ' A failure while reading the other forms is swallowed, and t1 keeps whatever value it
        ' had. Such failures include no current row, a Nothing cell value, or a column index that
        ' is out of range. The view rebuild below still runs.
        Try
            ' While Form_sanad_ha1a is showing, column 17 of its current row supplies the number.
            If Form_sanad_ha1a.Visible = True Then
                ' Val reads only the leading numeric part of the cell text, and the Double is then
                ' turned back into text. For example, "42abc" gives 42 and t1 shows "42"; an empty
                ' or non-numeric cell gives "0".
                t1.Text = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(17).Value.ToString)


            End If

            ' This check comes after the first one, so when both forms are visible, this form's
            ' value overwrites the one taken from Form_sanad_ha1a.
            If Form_Kh_Daftar_As_Daryaftani.Visible = True Then
                ' The selected tab picks the grid: tab 0 reads DataGridView1, and any other tab
                ' reads DataGridView11. In both cases the value comes from the current cell,
                ' whatever column is selected, not from a fixed column.
                If Form_Kh_Daftar_As_Daryaftani.TabControl1.SelectedTabIndex = 0 Then
                    t1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView1.CurrentCell.Value.ToString)
                Else
                    t1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView11.CurrentCell.Value.ToString)

                End If

            End If

        Catch ex As Exception

        End Try
        ' A fresh style object is assigned, so only the back colour of alternating rows changes
        ' and the grid's other defaults stay as they are.
        Dim st As DataGridViewCellStyle = New DataGridViewCellStyle
        st.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = st
        Dim dtchekdaramad As New DataTable
        ' The query string is built from the five scope codes. Only the number of rows returned
        ' matters; the sabtdaramad value itself is never read.
        dtchekdaramad = objDbfunctions.FunQry("select sabtdaramad from samat where sabtdaramad='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' Any matching row, even one, selects the first view shape; zero rows select the second.
        If dtchekdaramad.Rows.Count > 0 Then
            ' ALTER VIEW changes the database object itself, so every later reader of
            ' print_nagdevagozarii_show sees this shape, not just this form. In this shape the
            ' bank account codes come from the nagde_vagozari_daryafty1 header. mablag_chek is
            ' each cheque's own amount from daryaft2, used as a grouping column rather than
            ' summed. Because the header and code_hasab sit on the outer side of RIGHT OUTER
            ' JOINs, a cheque row still appears when no header or account matches, with nulls in
            ' those columns. format_chap_chek falls back to '-1' when no moshakhasat_bank row
            ' matches.
            objDbfunctions.FunQry("ALTER VIEW [dbo].[print_nagdevagozarii_show]  AS " & _
            "SELECT        nagde_vagozari_daryafty1.code_gb as code_g_bankr, nagde_vagozari_daryafty1.code_kb as code_k_bankr, nagde_vagozari_daryafty1.code_mb as code_m_bankr, nagde_vagozari_daryafty1.code_tb as code_t_bankr, " & _
            "            nagde_vagozari_daryafty1.code_t2b as code_t2_bankr  , daryaft2.mablag_chek AS mablag_chek, daryaft2.sh_chek, daryaft2tarikhtagir_show_max.datetavafogi AS date_chek, " & _
            "           daryaft2.sh_jari, zirgroh_vabaste.name_m AS namevabaste, daryaft2.id, shobe_show.name_k AS name_bank_shobe, nagde_vagozari_daryafty2.salmali, nagde_vagozari_daryafty2.code, " & _
            "            code_hasab.name_m AS name_bank_jari, CASE WHEN moshakhasat_bank.format_chap_chek IS NOT NULL THEN moshakhasat_bank.format_chap_chek ELSE '-1' END AS format_chap_chek, " & _
            "            nagde_vagozari_daryafty2.code_a, nagde_vagozari_daryafty2.code_sh, nagde_vagozari_daryafty2.code_b, nagde_vagozari_daryafty2.code_da, nagde_vagozari_daryafty2.code_dy, " & _
            "         daryaft2.SharhChek, zirgroh_vabaste_Address.address, zirgroh_vabaste_Address.tel FROM            zirgroh_vabaste_Address RIGHT OUTER JOIN " & _
            "              zirgroh_vabaste ON zirgroh_vabaste_Address.code_dy = zirgroh_vabaste.code_dy AND zirgroh_vabaste_Address.code_da = zirgroh_vabaste.code_da AND " & _
            "        zirgroh_vabaste_Address.code_b = zirgroh_vabaste.code_b AND zirgroh_vabaste_Address.code_sh = zirgroh_vabaste.code_sh AND zirgroh_vabaste_Address.code_a = zirgroh_vabaste.code_a AND " & _
            "             zirgroh_vabaste_Address.salmali = zirgroh_vabaste.salmali AND zirgroh_vabaste_Address.code_m = zirgroh_vabaste.code_m AND " & _
            "          zirgroh_vabaste_Address.code_groh = zirgroh_vabaste.code_groh RIGHT OUTER JOIN " & _
            "            code_hasab INNER JOIN " & _
            "            nagde_vagozari_daryafty1 ON code_hasab.salmali = nagde_vagozari_daryafty1.salmali AND code_hasab.code_g = nagde_vagozari_daryafty1.code_gb AND " & _
            "                code_hasab.code_k = nagde_vagozari_daryafty1.code_kb AND code_hasab.code_m = nagde_vagozari_daryafty1.code_mb AND " & _
            "               code_hasab.code_t = nagde_vagozari_daryafty1.code_tb AND code_hasab.code_t2 = nagde_vagozari_daryafty1.code_t2b AND " & _
            "            code_hasab.code_a = nagde_vagozari_daryafty1.code_a AND code_hasab.code_sh = nagde_vagozari_daryafty1.code_sh AND code_hasab.code_b = nagde_vagozari_daryafty1.code_b AND " & _
            "               code_hasab.code_da = nagde_vagozari_daryafty1.code_da AND code_hasab.code_dy = nagde_vagozari_daryafty1.code_dy RIGHT OUTER JOIN " & _
            "                  daryaft2tarikhtagir_show_max INNER JOIN " & _
            "            daryaft2 ON daryaft2tarikhtagir_show_max.id = daryaft2.id AND daryaft2tarikhtagir_show_max.salmali = daryaft2.salmali AND daryaft2tarikhtagir_show_max.code_d = daryaft2.code_d AND " & _
            "             daryaft2tarikhtagir_show_max.code_a = daryaft2.code_a AND daryaft2tarikhtagir_show_max.code_sh = daryaft2.code_sh AND daryaft2tarikhtagir_show_max.code_b = daryaft2.code_b AND " & _
            "                 daryaft2tarikhtagir_show_max.code_da = daryaft2.code_da AND daryaft2tarikhtagir_show_max.code_dy = daryaft2.code_dy INNER JOIN " & _
            "               nagde_vagozari_daryafty2 ON daryaft2.salmali = nagde_vagozari_daryafty2.salmali AND daryaft2.id = nagde_vagozari_daryafty2.id_chek AND " & _
            "                daryaft2.code_a = nagde_vagozari_daryafty2.code_a AND daryaft2.code_sh = nagde_vagozari_daryafty2.code_sh AND daryaft2.code_b = nagde_vagozari_daryafty2.code_b AND " & _
            "               daryaft2.code_da = nagde_vagozari_daryafty2.code_da AND daryaft2.code_dy = nagde_vagozari_daryafty2.code_dy ON nagde_vagozari_daryafty1.salmali = nagde_vagozari_daryafty2.salmali AND " & _
            "              nagde_vagozari_daryafty1.code = nagde_vagozari_daryafty2.code AND " & _
            "             nagde_vagozari_daryafty1.code_a = nagde_vagozari_daryafty2.code_a AND nagde_vagozari_daryafty1.code_sh = nagde_vagozari_daryafty2.code_sh AND " & _
            "                nagde_vagozari_daryafty1.code_b = nagde_vagozari_daryafty2.code_b AND nagde_vagozari_daryafty1.code_da = nagde_vagozari_daryafty2.code_da AND " & _
            "                nagde_vagozari_daryafty1.code_dy = nagde_vagozari_daryafty2.code_dy LEFT OUTER JOIN " & _
            "              shobe_show ON daryaft2.code_dy = shobe_show.code_dy AND daryaft2.code_da = shobe_show.code_da AND daryaft2.code_b = shobe_show.code_ba AND " & _
            "              daryaft2.code_sh = shobe_show.code_sha AND daryaft2.code_a = shobe_show.code_a AND daryaft2.code_bank_shobe = shobe_show.code ON " & _
            "            zirgroh_vabaste.code_dy = daryaft2.code_dy AND zirgroh_vabaste.code_da = daryaft2.code_da AND zirgroh_vabaste.code_b = daryaft2.code_b AND " & _
            "             zirgroh_vabaste.code_sh = daryaft2.code_sh AND zirgroh_vabaste.code_a = daryaft2.code_a AND zirgroh_vabaste.code_m = daryaft2.code_zv_h_a AND " & _
            "           zirgroh_vabaste.code_groh = daryaft2.code_gv_h_a AND zirgroh_vabaste.salmali = daryaft2.salmali LEFT OUTER JOIN " & _
            "       moshakhasat_bank ON nagde_vagozari_daryafty1.code_dy = moshakhasat_bank.code_dy AND nagde_vagozari_daryafty1.code_da = moshakhasat_bank.code_da AND " & _
            "        nagde_vagozari_daryafty1.code_b = moshakhasat_bank.code_b AND nagde_vagozari_daryafty1.code_sh = moshakhasat_bank.code_sh AND " & _
            "        nagde_vagozari_daryafty1.code_a = moshakhasat_bank.code_a AND nagde_vagozari_daryafty1.code_t2b = moshakhasat_bank.code_t2 AND " & _
            "      nagde_vagozari_daryafty1.code_tb = moshakhasat_bank.code_t AND nagde_vagozari_daryafty1.code_mb = moshakhasat_bank.code_m AND " & _
            "      nagde_vagozari_daryafty1.code_kb = moshakhasat_bank.code_k AND nagde_vagozari_daryafty1.code_gb = moshakhasat_bank.code_g AND " & _
            "        nagde_vagozari_daryafty1.salmali = moshakhasat_bank.salmali GROUP BY daryaft2.mablag_chek,nagde_vagozari_daryafty1.code_gb, nagde_vagozari_daryafty1.code_kb, nagde_vagozari_daryafty1.code_mb, nagde_vagozari_daryafty1.code_tb, " & _
            "  nagde_vagozari_daryafty1.code_t2b, daryaft2.sh_chek, daryaft2tarikhtagir_show_max.datetavafogi, daryaft2.sh_jari, zirgroh_vabaste.name_m, daryaft2.id, shobe_show.name_k, " & _
            "     nagde_vagozari_daryafty2.salmali, nagde_vagozari_daryafty2.code, code_hasab.name_m, moshakhasat_bank.format_chap_chek, nagde_vagozari_daryafty2.code_a, " & _
            "    nagde_vagozari_daryafty2.code_sh, nagde_vagozari_daryafty2.code_b, nagde_vagozari_daryafty2.code_da, nagde_vagozari_daryafty2.code_dy, daryaft2.SharhChek, " & _
            "   zirgroh_vabaste_Address.address, zirgroh_vabaste_Address.tel", ClsFunction.DataType.DataTable)

        Else
            ' In the second shape the bank codes come from nagde_vagozari_bank_show through INNER
            ' JOINs, so a cheque with no row there, or no matching code_hasab account, is left out
            ' of the view. mablag_chek is summed over that view's rows within each group. For
            ' example, two rows of 100 and 250 that share every grouping column appear as one row
            ' of 350.
            objDbfunctions.FunQry("ALTER VIEW [dbo].[print_nagdevagozarii_show]  AS " & _
    "SELECT        nagde_vagozari_bank_show.code_g_bankr, nagde_vagozari_bank_show.code_k_bankr, nagde_vagozari_bank_show.code_m_bankr, nagde_vagozari_bank_show.code_t_bankr, " & _
"   nagde_vagozari_bank_show.code_t2_bankr, SUM(nagde_vagozari_bank_show.mablag_chek) AS mablag_chek, daryaft2.sh_chek, daryaft2tarikhtagir_show_max.datetavafogi AS date_chek, " & _
"  daryaft2.sh_jari, zirgroh_vabaste.name_m AS namevabaste, daryaft2.id, shobe_show.name_k AS name_bank_shobe, nagde_vagozari_daryafty2.salmali, " & _
" nagde_vagozari_daryafty2.code, code_hasab.name_m AS name_bank_jari, CASE WHEN moshakhasat_bank.format_chap_chek IS NOT NULL " & _
"   THEN moshakhasat_bank.format_chap_chek ELSE '-1' END AS format_chap_chek, nagde_vagozari_daryafty2.code_a, nagde_vagozari_daryafty2.code_sh, nagde_vagozari_daryafty2.code_b, " & _
"   nagde_vagozari_daryafty2.code_da, nagde_vagozari_daryafty2.code_dy, daryaft2.SharhChek, zirgroh_vabaste_Address.address, zirgroh_vabaste_Address.tel FROM            zirgroh_vabaste_Address RIGHT OUTER JOIN " & _
" zirgroh_vabaste ON zirgroh_vabaste_Address.code_dy = zirgroh_vabaste.code_dy AND zirgroh_vabaste_Address.code_da = zirgroh_vabaste.code_da AND " & _
"  zirgroh_vabaste_Address.code_b = zirgroh_vabaste.code_b AND zirgroh_vabaste_Address.code_sh = zirgroh_vabaste.code_sh AND " & _
"  zirgroh_vabaste_Address.code_a = zirgroh_vabaste.code_a AND zirgroh_vabaste_Address.salmali = zirgroh_vabaste.salmali AND " & _
"     zirgroh_vabaste_Address.code_m = zirgroh_vabaste.code_m AND zirgroh_vabaste_Address.code_groh = zirgroh_vabaste.code_groh RIGHT OUTER JOIN " & _
"    daryaft2tarikhtagir_show_max INNER JOIN " & _
"  daryaft2 ON daryaft2tarikhtagir_show_max.id = daryaft2.id AND daryaft2tarikhtagir_show_max.salmali = daryaft2.salmali AND " & _
"     daryaft2tarikhtagir_show_max.code_d = daryaft2.code_d AND daryaft2tarikhtagir_show_max.code_a = daryaft2.code_a AND " & _
"      daryaft2tarikhtagir_show_max.code_sh = daryaft2.code_sh AND daryaft2tarikhtagir_show_max.code_b = daryaft2.code_b AND " & _
"      daryaft2tarikhtagir_show_max.code_da = daryaft2.code_da AND daryaft2tarikhtagir_show_max.code_dy = daryaft2.code_dy INNER JOIN " & _
"    nagde_vagozari_daryafty2 ON daryaft2.salmali = nagde_vagozari_daryafty2.salmali AND daryaft2.id = nagde_vagozari_daryafty2.id_chek AND " & _
"     daryaft2.code_a = nagde_vagozari_daryafty2.code_a AND daryaft2.code_sh = nagde_vagozari_daryafty2.code_sh AND daryaft2.code_b = nagde_vagozari_daryafty2.code_b AND " & _
"      daryaft2.code_da = nagde_vagozari_daryafty2.code_da AND daryaft2.code_dy = nagde_vagozari_daryafty2.code_dy INNER JOIN " & _
"       nagde_vagozari_bank_show ON nagde_vagozari_daryafty2.salmali = nagde_vagozari_bank_show.salmali AND nagde_vagozari_daryafty2.code = nagde_vagozari_bank_show.code AND " & _
"    nagde_vagozari_daryafty2.id_chek = nagde_vagozari_bank_show.id AND nagde_vagozari_daryafty2.code_a = nagde_vagozari_bank_show.code_a AND " & _
"    nagde_vagozari_daryafty2.code_sh = nagde_vagozari_bank_show.code_sh AND nagde_vagozari_daryafty2.code_b = nagde_vagozari_bank_show.code_b AND " & _
"  nagde_vagozari_daryafty2.code_da = nagde_vagozari_bank_show.code_da AND nagde_vagozari_daryafty2.code_dy = nagde_vagozari_bank_show.code_dy INNER JOIN " & _
"   code_hasab ON nagde_vagozari_bank_show.salmali = code_hasab.salmali AND nagde_vagozari_bank_show.code_g_bankr = code_hasab.code_g AND " & _
"    nagde_vagozari_bank_show.code_k_bankr = code_hasab.code_k AND nagde_vagozari_bank_show.code_m_bankr = code_hasab.code_m AND " & _
"   nagde_vagozari_bank_show.code_t_bankr = code_hasab.code_t AND nagde_vagozari_bank_show.code_t2_bankr = code_hasab.code_t2 AND " & _
"    nagde_vagozari_bank_show.code_a = code_hasab.code_a AND nagde_vagozari_bank_show.code_sh = code_hasab.code_sh AND " & _
"    nagde_vagozari_bank_show.code_b = code_hasab.code_b AND nagde_vagozari_bank_show.code_da = code_hasab.code_da AND " & _
"    nagde_vagozari_bank_show.code_dy = code_hasab.code_dy LEFT OUTER JOIN " & _
"  shobe_show ON daryaft2.code_dy = shobe_show.code_dy AND daryaft2.code_da = shobe_show.code_da AND daryaft2.code_b = shobe_show.code_ba AND " & _
"   daryaft2.code_sh = shobe_show.code_sha AND daryaft2.code_a = shobe_show.code_a AND daryaft2.code_bank_shobe = shobe_show.code ON " & _
"    zirgroh_vabaste.code_dy = daryaft2.code_dy AND zirgroh_vabaste.code_da = daryaft2.code_da AND zirgroh_vabaste.code_b = daryaft2.code_b AND " & _
"    zirgroh_vabaste.code_sh = daryaft2.code_sh AND zirgroh_vabaste.code_a = daryaft2.code_a AND zirgroh_vabaste.code_m = daryaft2.code_zv_h_a AND " & _
"   zirgroh_vabaste.code_groh = daryaft2.code_gv_h_a AND zirgroh_vabaste.salmali = daryaft2.salmali LEFT OUTER JOIN " & _
"  moshakhasat_bank ON nagde_vagozari_bank_show.code_dy = moshakhasat_bank.code_dy AND nagde_vagozari_bank_show.code_da = moshakhasat_bank.code_da AND " & _
"    nagde_vagozari_bank_show.code_b = moshakhasat_bank.code_b AND nagde_vagozari_bank_show.code_sh = moshakhasat_bank.code_sh AND " & _
"  nagde_vagozari_bank_show.code_a = moshakhasat_bank.code_a AND nagde_vagozari_bank_show.code_t2_bankr = moshakhasat_bank.code_t2 AND " & _
"   nagde_vagozari_bank_show.code_t_bankr = moshakhasat_bank.code_t AND nagde_vagozari_bank_show.code_m_bankr = moshakhasat_bank.code_m AND " & _
"    nagde_vagozari_bank_show.code_k_bankr = moshakhasat_bank.code_k AND nagde_vagozari_bank_show.code_g_bankr = moshakhasat_bank.code_g AND " & _
" nagde_vagozari_bank_show.salmali = moshakhasat_bank.salmali GROUP BY nagde_vagozari_bank_show.code_g_bankr, nagde_vagozari_bank_show.code_k_bankr, nagde_vagozari_bank_show.code_m_bankr, nagde_vagozari_bank_show.code_t_bankr, " & _
"      nagde_vagozari_bank_show.code_t2_bankr, daryaft2.sh_chek, daryaft2tarikhtagir_show_max.datetavafogi, daryaft2.sh_jari, zirgroh_vabaste.name_m, daryaft2.id, " & _
"       shobe_show.name_k, nagde_vagozari_daryafty2.salmali, nagde_vagozari_daryafty2.code, code_hasab.name_m, moshakhasat_bank.format_chap_chek, " & _
"    nagde_vagozari_daryafty2.code_a, nagde_vagozari_daryafty2.code_sh, nagde_vagozari_daryafty2.code_b, nagde_vagozari_daryafty2.code_da, nagde_vagozari_daryafty2.code_dy, " & _
"  daryaft2.SharhChek, zirgroh_vabaste_Address.address, zirgroh_vabaste_Address.tel", ClsFunction.DataType.DataTable)
        End If
    End Sub

    ''' <summary>
    ''' Bound through its Handles clause despite the name. Clearing t1 after the form has closed
    ''' means the next showing starts from what reset and the Shown handler put there.
    ''' </summary>
    Private Sub Form_Kh_Daryaft_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        t1.Clear()

    End Sub
    ''' <summary>
    ''' The close-time check runs for every close request, including the Escape key handled below.
    ''' </summary>
    Private Sub Form_Kh_Daryaft_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

        Catch ex As Exception

        End Try
        ' Closing is allowed if t3 has text, or if t1 or t7 is blank after trimming. Only when
        ' both t1 and t7 hold text and t3 is blank does the warning appear. For example, t1="12",
        ' t7="x", t3="  " blocks the close.
        If Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t7.Text) = "" Then
        Else
            ' The message embeds the number from t1 and uses right-aligned options.
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Setting Cancel keeps the form open, so the user must fill t3 or clear t1 or t7
            ' before it can close.
            e.Cancel = True

        End If
    End Sub
    ''' <summary>
    ''' Each key is tested in a separate If with no shared state between them, so one press triggers
    ''' at most the branch for its own key code.
    ''' </summary>
    Private Sub Form_Kh_Daryaft_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Close raises FormClosing, so the check there can still keep the form open after Escape.
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
        End If


        If e.KeyCode = Windows.Forms.Keys.F2 Then
            ' F2 follows the state of the New toolbar button: while that button is disabled, the
            ' key does nothing.
            If NewToolStripButton.Enabled = False Then
                Exit Sub

            End If
            reset()
        End If


        If e.KeyCode = Keys.F5 Then
            ' F5 runs delelet directly; this handler asks for no confirmation first.
            delelet()
        End If

        If e.KeyCode = Windows.Forms.Keys.F3 Then
            ' The filter opens only when test_shabake returns True. Otherwise the error names the
            ' code in t1 and the user in namekarbar, focus returns to t1, and the dialog is not
            ' shown.
            If test_shabake() = False Then

                Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub

            End If

            Try

            Catch ex As Exception

            End Try

            ' ShowDialog blocks until the filter closes. Disposing the default instance afterwards
            ' makes the next F3 create a fresh form, because a disposed VB default instance is
            ' re-created on next access.
            Form_Kh_Nagd_Filter.ShowDialog()
            Form_Kh_Nagd_Filter.Dispose()
        End If
        If e.KeyCode = Windows.Forms.Keys.F8 Then
            ' F8 calls b_sabt, and F4 below calls sabt. Both run with whatever is currently in the
            ' form's fields.
            b_sabt()
        End If
        If e.KeyCode = Windows.Forms.Keys.F4 Then
            sabt()
        End If


        If e.KeyCode = Windows.Forms.Keys.F6 Then

        End If

    End Sub


    ''' <summary>
    ''' Updates an existing header row only; it inserts nothing.
    ''' </summary>
    Public Sub sabt1()
        ' Any failure, including a bad connection or a value the column cannot take, is shown to
        ' the user.
        Try

            Dim cmd As New SqlClient.SqlCommand
            ' The command gets its connection from ClsFunction.setcon(), and that connection is
            ' used as returned.
            cmd.Connection = ClsFunction.setcon()
            ' The WHERE clause matches on the record number, the fiscal year id and all five scope
            ' codes. If no row matches, nothing changes, and because the affected-row count is
            ' ignored, the user is not told.
            cmd.CommandText = "update  nagde_vagozari_daryafty1 set date=@date,sharh=@sharh,nagde=@nagde,code_gb=@code_gb,code_kb=@code_kb,code_mb=@code_mb,code_tb=@code_tb,code_t2b=@code_t2b ,sal=@sal,mah=@mah " & _
            " where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

            cmd.Parameters.AddWithValue("@date", t2.Text)
            cmd.Parameters.AddWithValue("@sharh", t6.Text)
            ' The checked state of r1 is passed as a Boolean.
            cmd.Parameters.AddWithValue("@nagde", r1.Checked)
            ' The five bank account codes are held in fields set elsewhere in the class, not read
            ' from controls here. They are the same g/k/m/t/t2 parts that the view joins to
            ' code_hasab and moshakhasat_bank.
            cmd.Parameters.AddWithValue("@code_gb", code_gb)
            cmd.Parameters.AddWithValue("@code_kb", code_kb)
            cmd.Parameters.AddWithValue("@code_mb", code_mb)
            cmd.Parameters.AddWithValue("@code_tb", code_tb)
            cmd.Parameters.AddWithValue("@code_t2b", code_t2b)
            cmd.Parameters.AddWithValue("@sal", TSal.Text)
            cmd.Parameters.AddWithValue("@mah", TMah.Text)
            ' Val then CStr normalises the number: " 007 " becomes "7", and blank text becomes
            ' "0". That means a blank t1 targets record "0".
            cmd.Parameters.AddWithValue("@code", CStr(Val(t1.Text)))
            ' The fiscal year id is sent as text, like the record number.
            cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)

            ' The update runs once with all the parameters above. A failure goes to the Catch
            ' block and is shown in a message.
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

End Class
