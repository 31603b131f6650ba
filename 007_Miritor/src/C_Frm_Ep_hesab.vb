' Keeps, for the person whose code is in C_Frm_Etlate_persnel12.TextBox1, one header row in
' p_ep_hasab and three detail tables (p_ep_hasab_kosorat, p_ep_hasab_mazaya, p_ep_hasab_taahodat).
' Every query is limited to the shared code_a, code_sh, code_b, code_da and code_dy values. The
' header holds two account-code sets, the hp parts shown in t1/t2 and the alalhasabh parts shown
' in t5/t6; each detail table links a defined item to an account. On Shown the form clears its
' inputs, loads the header into the public code fields, shows their codes and names, and fills
' three grids through dg1show. sabt writes the header with sabt=1, rebuilds the detail tables from
' the grids, and set_sabt then locks the inputs; edit sets sabt back to 0 to unlock them, and
' FormClosing refuses to close an unlocked stored record.
Imports System.Data.SqlClient
Public Class C_Frm_Ep_hesab
    ''' <summary>
    ''' Shared scratch table that FormClosing, Shown, set_sabt, dg1show, delete, edit and sabt all
    ''' overwrite with query results, so a method may only read it right after its own query. Shown,
    ''' for example, reuses it for the name lookups only after it has finished reading the header
    ''' row.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Account-code parts for the t1/t2 pair. Shown fills them from the stored header through Val,
    ''' so a NULL or empty column becomes 0, and sabt sends them back as parameters. code_v1hp below
    ''' 1 selects the hasab_kol name lookup; any higher value selects the zirgroh_vabaste lookup.
    ''' </summary>
    Public code_ghp As Integer
    Public code_khp As Integer
    Public code_mhp As Integer
    Public code_thp As Integer
    Public code_t2hp As Integer
    Public code_v1hp As Integer
    Public code_v2hp As Integer
    Public code_gep As Integer
    Public code_kep As Integer
    Public code_mep As Integer
    Public code_tep As Integer
    Public code_t2ep As Integer
    ''' <summary>
    ''' Parts for the t5/t6 pair, loaded and saved the same way as the hp fields above.
    ''' code_v1alalhasabh below 1 likewise selects the hasab_kol name lookup in Shown.
    ''' </summary>
    Public code_galalhasabh As Integer
    Public code_kalalhasabh As Integer
    Public code_malalhasabh As Integer
    Public code_talalhasabh As Integer
    Public code_t2alalhasabh As Integer
    Public code_v1alalhasabh As Integer
    Public code_v2alalhasabh As Integer
    Public code_galalhasabe As Integer
    Public code_kalalhasabe As Integer
    Public code_malalhasabe As Integer
    Public code_talalhasabe As Integer
    Public code_t2alalhasabe As Integer
    ''' <summary>
    ''' Closing goes through FormClosing, which may cancel it while the stored header is not marked
    ''' as saved.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Blocks closing while a header row exists for this person and scope but its sabt value is not
    ''' true. With no header row the empty Else lets the close go ahead, so a record that was never
    ''' stored never keeps the form open.
    ''' </summary>
    Private Sub C_Frm_Ep_hesab_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        dt = objDbfunctions.FunQry("SELECT sabt  from p_ep_hasab where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' The string form of sabt is converted to Boolean for this comparison, so a bit value
            ' of 1 ("True") passes and 0 ("False") falls to the error branch.
            If dt.Rows(0).Item(0).ToString() = True Then
            Else
                Pmsgbox.ShowMessage(1, " اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Cancelling keeps the form open after the error message so the user can save or
                ' delete first.
                e.Cancel = True
            End If
        Else
        End If


    End Sub

    ''' <summary>
    ''' Form-level shortcuts: Escape closes (still subject to FormClosing), F4 saves, F5 deletes and
    ''' F8 unlocks for editing. Each target method checks its own toolbar button's Enabled flag
    ''' first, so a shortcut does nothing while set_sabt has that button disabled. Keys pressed
    ''' inside child controls reach this handler only when the form's KeyPreview is on.
    ''' </summary>
    Private Sub C_Frm_Ep_hesab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then delete()
        If e.KeyCode = Keys.F8 Then edit()
    End Sub

    ''' <summary>
    ''' Shared by two buttons. Disposing after the modal dialog returns means the next access to the
    ''' default form instance builds a fresh one.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click, ButtonX5.Click
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub

    ''' <summary>
    ''' Keyboard navigation for the first account box. t2 holds the resolved name, so a non-empty t2
    ''' is the test that t1 holds a code that was found.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' With a name present, Enter or Down moves on to t5; without one an error is shown and
        ' focus stays on t1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t2.Text) <> "" Then
                t5.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
            End If
        End If

        ' This check runs separately from the block above. Enter or Down with an empty t2
        ' therefore first shows the error and then also opens Form_entakhab_hasab_asli_vabaste12;
        ' F1 opens it at any time. Example: t2 empty and Enter pressed gives the message, then the
        ' dialog with tag C_Frm_Ep_hesab_hp.
        If e.KeyCode = Keys.F1 Or (Trim(t2.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter)) Then
            ' The tag string is set before ShowDialog so the dialog can read it. The Dispose
            ' afterwards makes the next use start from a new default instance.
            Form_entakhab_hasab_asli_vabaste12.active_form = "C_Frm_Ep_hesab_hp"
            Form_entakhab_hasab_asli_vabaste12.ShowDialog()
            Form_entakhab_hasab_asli_vabaste12.Dispose()
        End If

    End Sub
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
    End Sub

    ''' <summary>
    ''' Same pattern as t1_KeyDown for the second pair, with t6 as the name check; Up returns focus
    ''' to t1.
    ''' </summary>
    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t6.Text) <> "" Then
                ' Moves focus into BindingNavigator1 and selects the save button, so it becomes
                ' the focused control after a valid second account.
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t5.Focus()
            End If
        End If

        ' As in t1_KeyDown, an empty t6 with Enter or Down shows the error and then opens the
        ' dialog, here with tag C_Frm_Ep_hesab_alalhasabh.
        If e.KeyCode = Keys.F1 Or (Trim(t6.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter)) Then
            Form_entakhab_hasab_asli_vabaste12.active_form = "C_Frm_Ep_hesab_alalhasabh"
            Form_entakhab_hasab_asli_vabaste12.ShowDialog()
            Form_entakhab_hasab_asli_vabaste12.Dispose()
        End If

    End Sub

    Private Sub t5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        Dim dt As New DataTable
    End Sub

    ''' <summary>
    ''' The order of steps matters. reset first clears the text boxes and sets the lock state. The
    ''' header is then loaded and its codes and names shown, and dg1show fills the grids last.
    ''' </summary>
    Private Sub C_Frm_Ep_hesab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        t1.Focus()
        ' Reads the whole header row for the current person and scope; only the first row returned
        ' is used.
        dt = objDbfunctions.FunQry("SELECT *  from p_ep_hasab where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Dim dt1 As New DataTable
            ' Val turns NULL (empty string) into 0. When no header row exists this block is
            ' skipped, and the code fields keep their current values, which are 0 on a newly
            ' created instance.
            code_ghp = Val(dt.Rows(0)("code_ghp").ToString())
            code_khp = Val(dt.Rows(0)("code_khp").ToString())
            code_mhp = Val(dt.Rows(0)("code_mhp").ToString())
            code_thp = Val(dt.Rows(0)("code_thp").ToString())
            code_t2hp = Val(dt.Rows(0)("code_t2hp").ToString())
            code_v1hp = Val(dt.Rows(0)("code_v1hp").ToString())
            code_v2hp = Val(dt.Rows(0)("code_v2hp").ToString())

            code_galalhasabh = Val(dt.Rows(0)("code_galalhasabh").ToString())
            code_kalalhasabh = Val(dt.Rows(0)("code_kalalhasabh").ToString())
            code_malalhasabh = Val(dt.Rows(0)("code_malalhasabh").ToString())
            code_talalhasabh = Val(dt.Rows(0)("code_talalhasabh").ToString())
            code_t2alalhasabh = Val(dt.Rows(0)("code_t2alalhasabh").ToString())

            code_v1alalhasabh = Val(dt.Rows(0)("code_v1alalhasabh").ToString())
            code_v2alalhasabh = Val(dt.Rows(0)("code_v2alalhasabh").ToString())

            ' Finds the displayable code_h of the hp account in hasab_kol for the current salmali
            ' and scope. If no row matches, t1 stays empty from reset.
            dt1 = objDbfunctions.FunQry("select code_h from hasab_kol where code_g='" & Val(dt.Rows(0)("code_ghp").ToString()) & "' and code_k='" & Val(dt.Rows(0)("code_khp").ToString()) & "' and code_m='" & Val(dt.Rows(0)("code_mhp").ToString()) & "' and code_t='" & Val(dt.Rows(0)("code_thp").ToString()) & "'and code_t2='" & Val(dt.Rows(0)("code_t2hp").ToString()) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                t1.Text = Trim(dt1.Rows(0).Item(0).ToString())
            End If

            ' Same lookup for the alalhasabh parts. A match fills t5; no match leaves it empty.
            dt1 = objDbfunctions.FunQry("select code_h from hasab_kol where code_g='" & Val(dt.Rows(0)("code_galalhasabh").ToString()) & "' and code_k='" & Val(dt.Rows(0)("code_kalalhasabh").ToString()) & "' and code_m='" & Val(dt.Rows(0)("code_malalhasabh").ToString()) & "' and code_t='" & Val(dt.Rows(0)("code_talalhasabh").ToString()) & "' and code_t2='" & Val(dt.Rows(0)("code_t2alalhasabh").ToString()) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                t5.Text = Trim(dt1.Rows(0).Item(0).ToString())
            End If
        End If

        ' Chooses where the name comes from. When code_v1hp is below 1, name_h is read from
        ' hasab_kol with the ShartCodeHesab text placed in front of the salmali condition.
        ' Otherwise name_m comes from zirgroh_vabaste, keyed by code_v1hp and code_v2hp.
        If code_v1hp < 1 Then


            dt = objDbfunctions.FunQry_mali(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & " and code_g='" & (code_ghp) & "' and code_k='" & code_khp & "' and code_m='" & code_mhp & "' and code_t='" & code_thp & "' and code_t2='" & code_t2hp & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        Else
            dt = objDbfunctions.FunQry_mali(" select name_m from zirgroh_vabaste where salmali=" & id_salmali & " and code_groh='" & code_v1hp & "' and code_m='" & code_v2hp & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            ' Appends the two extra parts to the displayed code and passes the result through Val.
            ' Example: t1 "1101", code_v1hp 2 and code_v2hp 5 give "110125" and then 110125. A
            ' leading zero is dropped: "0110" with the same parts gives "011025" and then 11025.
            t1.Text = Val(t1.Text & code_v1hp.ToString() & code_v2hp.ToString())

        End If

        ' dt here holds whichever name query ran above. No match clears t2, which makes t1_Leave
        ' reject the code in t1.
        If dt.Rows.Count > 0 Then
            t2.Text = Trim(dt.Rows(0).Item(0).ToString())
        Else
            t2.Clear()
        End If


        ' Same choice of name source for the alalhasabh parts; the result fills t6.
        If code_v1alalhasabh < 1 Then
            dt = objDbfunctions.FunQry_mali(" select name_h from   hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & " and code_g='" & (code_galalhasabh) & "' and code_k='" & code_kalalhasabh & "' and code_m='" & code_malalhasabh & "' and code_t='" & code_talalhasabh & "' and code_t2='" & code_t2alalhasabh & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry_mali(" select name_m from zirgroh_vabaste where salmali=" & id_salmali & " and code_groh='" & code_v1alalhasabh & "' and code_m='" & code_v2alalhasabh & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
            ' The + between two strings joins them just as & does, so the example for t1 applies
            ' here too.
            t5.Text = Val(t5.Text & code_v1alalhasabh.ToString() + code_v2alalhasabh.ToString())

        End If
        ' No match clears t6, which makes t5_Leave reject the code in t5.
        If dt.Rows.Count > 0 Then
            t6.Text = Trim(dt.Rows(0).Item(0).ToString())
        Else
            t6.Clear()
        End If

        ' The grids load last so that their queries cannot overwrite dt before the name lookups
        ' above have been read.
        dg1show()

    End Sub
    ''' <summary>
    ''' Takes the lock state from the database, not from memory. A header row with sabt='1' disables
    ''' both inputs, Save and Delete, and enables Edit; with no such row it does the opposite. Save,
    ''' Delete and Edit test these flags when they start, and the grid handlers test
    ''' SaveToolStripButton.Enabled, so this method governs what every action may do.
    ''' </summary>
    Private Sub set_sabt()
        dt = objDbfunctions.FunQry("SELECT sabt  from p_ep_hasab where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sabt='1' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t1.Enabled = False
            t5.Enabled = False
            SaveToolStripButton.Enabled = False
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = True
        Else
            t1.Enabled = True
            t5.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = True
            editToolStripButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Clears only the four text boxes, not the public code fields, then recomputes the lock state.
    ''' Code that reads those fields after reset still sees their earlier values.
    ''' </summary>
    Private Sub reset()
        t1.Clear()
        t5.Clear()
        t2.Clear()
        t6.Clear()
        set_sabt()
    End Sub

    ''' <summary>
    ''' Loads the three mapping grids the same way: kosorat into DataGridView1, mazaya into
    ''' DataGridView2 and taahodat into DataGridView3. Each grid goes through query, clear filters,
    ''' unbind, bind, map columns, set position, then clear sort keys and filters again. The column
    ''' indexes 0 to 11 set here are relied on by sabt and by the row-clearing menu item.
    ''' </summary>
    Private Sub dg1show()
        ' Shows the first tab, so the kosorat grid is the one visible after each reload.
        TabControl1.SelectedTabIndex = 0
        ' The RIGHT OUTER JOIN starts from p_av_moarefi_kosorat, so every definition in scope with
        ' AzHesabShaks=1 appears even when the person has no stored link. The person test sits in
        ' the ON clause (code_p matches or is NULL) so those definitions are not filtered out.
        ' name_hv shows a fixed text when code_ghp is NULL. Otherwise it shows code_h and name
        ' from code_hasab plus an optional zirgroh_vabaste name, which isnull turns into an empty
        ' string when missing. Six fixed item names are excluded, and rows are ordered by name.
        dt = objDbfunctions.FunQry("SELECT     p_ep_hasab_kosorat.codem1,p_ep_hasab_kosorat.codem2,p_ep_hasab_kosorat.codem3,    p_av_moarefi_kosorat.name_kosorat,  case when  p_ep_hasab_kosorat.code_ghp  is null then N'انتخاب با F1' else (select rtrim( code_h) + '-' + name_m from code_hasab where  salmali='" & id_salmali & "' and   p_ep_hasab_kosorat.code_t2hp =  code_t2 AND  p_ep_hasab_kosorat.code_thp =  code_t AND     p_ep_hasab_kosorat.code_mhp =  code_m AND  p_ep_hasab_kosorat.code_khp = code_k AND       p_ep_hasab_kosorat.code_ghp =  code_g AND  p_ep_hasab_kosorat.code_da =  code_da AND  p_ep_hasab_kosorat.code_dy =  code_dy    ) + ' ' +isnull( (select   name_m from zirgroh_vabaste where  salmali='" & id_salmali & "' and   p_ep_hasab_kosorat.codem1 =  code_m1 AND  p_ep_hasab_kosorat.codem2 =  code_m2 AND     p_ep_hasab_kosorat.codem3 =  code_m3 AND  p_ep_hasab_kosorat.code_V1hp = code_groh AND       p_ep_hasab_kosorat.code_V2hp =  code_m AND  p_ep_hasab_kosorat.code_da =  code_da AND  p_ep_hasab_kosorat.code_dy =  code_dy    ) ,'')end  as 'name_hv' ,  p_ep_hasab_kosorat.code_ghp,  p_ep_hasab_kosorat.code_khp,    p_ep_hasab_kosorat.code_mhp,  p_ep_hasab_kosorat.code_thp,  p_ep_hasab_kosorat.code_t2hp,  p_ep_hasab_kosorat.code_V1hp,  p_ep_hasab_kosorat.code_V2hp FROM             p_ep_hasab_kosorat LEFT OUTER JOIN       serch_hasab_vabaste ON   p_ep_hasab_kosorat.codem1 =  serch_hasab_vabaste.code_m1 AND   p_ep_hasab_kosorat.codem2 =  serch_hasab_vabaste.code_m2 AND   p_ep_hasab_kosorat.codem3 =  serch_hasab_vabaste.code_m3 AND    p_ep_hasab_kosorat.code_V2hp =  serch_hasab_vabaste.code_zirgroh AND  p_ep_hasab_kosorat.code_V1hp =  serch_hasab_vabaste.code_groh AND      p_ep_hasab_kosorat.code_t2hp =  serch_hasab_vabaste.code_t2 AND  p_ep_hasab_kosorat.code_thp =  serch_hasab_vabaste.code_t AND     p_ep_hasab_kosorat.code_mhp =  serch_hasab_vabaste.code_m AND  p_ep_hasab_kosorat.code_khp =  serch_hasab_vabaste.code_k AND       p_ep_hasab_kosorat.code_ghp =  serch_hasab_vabaste.code_g AND  p_ep_hasab_kosorat.code_a =  serch_hasab_vabaste.code_a    and  (serch_hasab_vabaste.salmali='" & id_salmali & "' or serch_hasab_vabaste.salmali is null) AND        p_ep_hasab_kosorat.code_sh =  serch_hasab_vabaste.code_sh AND  p_ep_hasab_kosorat.code_b =  serch_hasab_vabaste.code_b AND     p_ep_hasab_kosorat.code_da =  serch_hasab_vabaste.code_da AND  p_ep_hasab_kosorat.code_dy =  serch_hasab_vabaste.code_dy RIGHT OUTER JOIN  p_av_moarefi_kosorat ON  p_ep_hasab_kosorat.code_dy =  p_av_moarefi_kosorat.code_dy AND  p_ep_hasab_kosorat.code_da =  p_av_moarefi_kosorat.code_da AND    p_ep_hasab_kosorat.code_b =  p_av_moarefi_kosorat.code_b AND  p_ep_hasab_kosorat.code_sh =  p_av_moarefi_kosorat.code_sh AND     p_ep_hasab_kosorat.code_a =  p_av_moarefi_kosorat.code_a AND  p_ep_hasab_kosorat.name_kosorat =  p_av_moarefi_kosorat.name_kosorat and (p_ep_hasab_kosorat.code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  or p_ep_hasab_kosorat.code_p is null) where  p_av_moarefi_kosorat.AzHesabShaks=1   and  p_av_moarefi_kosorat.code_a='" & code_a & "'  and  p_av_moarefi_kosorat.code_sh='" & code_sh & "' and  p_av_moarefi_kosorat.code_b='" & code_b & "' and  p_av_moarefi_kosorat.code_da='" & code_da & "' and  p_av_moarefi_kosorat.code_dy='" & code_dy & "' and p_av_moarefi_kosorat.name_kosorat<>N'علی الحساب' and p_av_moarefi_kosorat.name_kosorat<>N'پاداش'  and p_av_moarefi_kosorat.name_kosorat<>N'اضافه کاری'  and p_av_moarefi_kosorat.name_kosorat<>N'مازاد کار' and p_av_moarefi_kosorat.name_kosorat<>N'ماموریت' and p_av_moarefi_kosorat.name_kosorat<>N'کارکرد' order by  p_av_moarefi_kosorat.name_kosorat  ", ClsFunction.DataType.DataTable)
        ' Filter state is cleared before rebinding. The filter-row writes sit in a Try so that an
        ' error while setting them is ignored and the load continues.
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""
            DataGridView1.FilterRow.Cells(7).Value = ""
            DataGridView1.FilterRow.Cells(8).Value = ""
            DataGridView1.FilterRow.Cells(9).Value = ""
            DataGridView1.FilterRow.Cells(10).Value = ""
            DataGridView1.FilterRow.Cells(11).Value = ""
        Catch ex As Exception
        End Try
        ' If unbinding throws, dg1show stops here, and none of the three grids is rebound.
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Column order: 0 item name, 1 name_hv, 2 to 8 code_ghp through code_V2hp, 9 to 11 codem1
        ' to codem3. sabt reads Cells(0) and Cells(2) to Cells(11) by these positions, and the
        ' menu item clears Cells(1) to Cells(8), so changing the order changes what is saved.
        DataGridView1.DataSource = dt
        DataGridView1.RootTable.Columns(0).DataMember = "name_kosorat"
        DataGridView1.RootTable.Columns(1).DataMember = "name_hv"

        DataGridView1.RootTable.Columns(2).DataMember = "code_ghp"
        DataGridView1.RootTable.Columns(3).DataMember = "code_khp"
        DataGridView1.RootTable.Columns(4).DataMember = "code_mhp"
        DataGridView1.RootTable.Columns(5).DataMember = "code_thp"
        DataGridView1.RootTable.Columns(6).DataMember = "code_t2hp"
        DataGridView1.RootTable.Columns(7).DataMember = "code_V1hp"
        DataGridView1.RootTable.Columns(8).DataMember = "code_V2hp"
        DataGridView1.RootTable.Columns(9).DataMember = "codem1"
        DataGridView1.RootTable.Columns(10).DataMember = "codem2"
        DataGridView1.RootTable.Columns(11).DataMember = "codem3"
        ' Focus and position changes are best effort; failures are swallowed so the binding above
        ' stays in effect.
        Try
            DataGridView1.Focus()
            DataGridView1.Row = -2
            DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(0)
        Catch ex As Exception
        End Try

        ' Dropping the sort keys keeps the rows in the query's name order.
        DataGridView1.RootTable.SortKeys.Clear()

        ' Filters are cleared a second time after binding, again ignoring any error.
        DataGridView1.RootTable.FilterCondition = Nothing
        Try

            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""
            DataGridView1.FilterRow.Cells(7).Value = ""
            DataGridView1.FilterRow.Cells(8).Value = ""
            DataGridView1.FilterRow.Cells(9).Value = ""
            DataGridView1.FilterRow.Cells(10).Value = ""
            DataGridView1.FilterRow.Cells(11).Value = ""
        Catch ex As Exception
        End Try


        ' Same query shape for mazaya, but with no AzHesabShaks condition. Every mazaya definition
        ' in scope is therefore listed except the six excluded names.
        dt = objDbfunctions.FunQry("SELECT         p_ep_hasab_mazaya.codem1,p_ep_hasab_mazaya.codem2,p_ep_hasab_mazaya.codem3,   p_av_moarefi_mazaya.name_mazaya,  case when  p_ep_hasab_mazaya.code_ghp  is null then N'انتخاب با F1' else (select rtrim( code_h) + '-' + name_m from code_hasab where  salmali='" & id_salmali & "' and   p_ep_hasab_mazaya.code_t2hp =  code_t2 AND  p_ep_hasab_mazaya.code_thp =  code_t AND     p_ep_hasab_mazaya.code_mhp =  code_m AND  p_ep_hasab_mazaya.code_khp = code_k AND       p_ep_hasab_mazaya.code_ghp =  code_g AND  p_ep_hasab_mazaya.code_da =  code_da AND  p_ep_hasab_mazaya.code_dy =  code_dy    ) + ' ' +isnull( (select   name_m from zirgroh_vabaste where  salmali='" & id_salmali & "' and   p_ep_hasab_mazaya.codem1 =  code_m1 AND  p_ep_hasab_mazaya.codem2 =  code_m2 AND     p_ep_hasab_mazaya.codem3 =  code_m3 AND  p_ep_hasab_mazaya.code_V1hp = code_groh AND       p_ep_hasab_mazaya.code_V2hp =  code_m AND  p_ep_hasab_mazaya.code_da =  code_da AND  p_ep_hasab_mazaya.code_dy =  code_dy    ) ,'')end  as 'name_hv' ,  p_ep_hasab_mazaya.code_ghp,  p_ep_hasab_mazaya.code_khp,    p_ep_hasab_mazaya.code_mhp,  p_ep_hasab_mazaya.code_thp,  p_ep_hasab_mazaya.code_t2hp,  p_ep_hasab_mazaya.code_V1hp,  p_ep_hasab_mazaya.code_V2hp FROM             p_ep_hasab_mazaya LEFT OUTER JOIN       serch_hasab_vabaste ON  p_ep_hasab_mazaya.codem1 =  serch_hasab_vabaste.code_m1 AND   p_ep_hasab_mazaya.codem2 =  serch_hasab_vabaste.code_m2 AND   p_ep_hasab_mazaya.codem3 =  serch_hasab_vabaste.code_m3 AND    p_ep_hasab_mazaya.code_V2hp =  serch_hasab_vabaste.code_zirgroh AND  p_ep_hasab_mazaya.code_V1hp =  serch_hasab_vabaste.code_groh AND      p_ep_hasab_mazaya.code_t2hp =  serch_hasab_vabaste.code_t2 AND  p_ep_hasab_mazaya.code_thp =  serch_hasab_vabaste.code_t AND     p_ep_hasab_mazaya.code_mhp =  serch_hasab_vabaste.code_m AND  p_ep_hasab_mazaya.code_khp =  serch_hasab_vabaste.code_k AND       p_ep_hasab_mazaya.code_ghp =  serch_hasab_vabaste.code_g AND  p_ep_hasab_mazaya.code_a =  serch_hasab_vabaste.code_a    and  (serch_hasab_vabaste.salmali='" & id_salmali & "' or serch_hasab_vabaste.salmali is null) AND        p_ep_hasab_mazaya.code_sh =  serch_hasab_vabaste.code_sh AND  p_ep_hasab_mazaya.code_b =  serch_hasab_vabaste.code_b AND     p_ep_hasab_mazaya.code_da =  serch_hasab_vabaste.code_da AND  p_ep_hasab_mazaya.code_dy =  serch_hasab_vabaste.code_dy RIGHT OUTER JOIN  p_av_moarefi_mazaya ON  p_ep_hasab_mazaya.code_dy =  p_av_moarefi_mazaya.code_dy AND  p_ep_hasab_mazaya.code_da =  p_av_moarefi_mazaya.code_da AND    p_ep_hasab_mazaya.code_b =  p_av_moarefi_mazaya.code_b AND  p_ep_hasab_mazaya.code_sh =  p_av_moarefi_mazaya.code_sh AND     p_ep_hasab_mazaya.code_a =  p_av_moarefi_mazaya.code_a AND  p_ep_hasab_mazaya.name_mazaya =  p_av_moarefi_mazaya.name_mazaya and (p_ep_hasab_mazaya.code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  or p_ep_hasab_mazaya.code_p is null) where    p_av_moarefi_mazaya.code_a='" & code_a & "'  and  p_av_moarefi_mazaya.code_sh='" & code_sh & "' and  p_av_moarefi_mazaya.code_b='" & code_b & "' and  p_av_moarefi_mazaya.code_da='" & code_da & "' and  p_av_moarefi_mazaya.code_dy='" & code_dy & "' and p_av_moarefi_mazaya.name_mazaya<>N'علی الحساب' and p_av_moarefi_mazaya.name_mazaya<>N'پاداش'  and p_av_moarefi_mazaya.name_mazaya<>N'اضافه کاری'  and p_av_moarefi_mazaya.name_mazaya<>N'مازاد کار' and p_av_moarefi_mazaya.name_mazaya<>N'ماموریت' and p_av_moarefi_mazaya.name_mazaya<>N'کارکرد'   order by  p_av_moarefi_mazaya.name_mazaya  ", ClsFunction.DataType.DataTable)
        DataGridView2.RootTable.FilterCondition = Nothing
        Try
            DataGridView2.FilterRow.Cells(0).Value = ""
            DataGridView2.FilterRow.Cells(1).Value = ""
            DataGridView2.FilterRow.Cells(2).Value = ""
            DataGridView2.FilterRow.Cells(3).Value = ""
            DataGridView2.FilterRow.Cells(4).Value = ""
            DataGridView2.FilterRow.Cells(5).Value = ""
            DataGridView2.FilterRow.Cells(6).Value = ""
            DataGridView2.FilterRow.Cells(7).Value = ""
            DataGridView2.FilterRow.Cells(8).Value = ""
            DataGridView2.FilterRow.Cells(9).Value = ""
            DataGridView2.FilterRow.Cells(10).Value = ""
            DataGridView2.FilterRow.Cells(11).Value = ""
        Catch ex As Exception
        End Try
        ' A failure here stops dg1show after DataGridView1 has been refreshed. DataGridView2 and
        ' DataGridView3 keep their previous contents.
        Try
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' Same column layout as DataGridView1, with name_mazaya in column 0.
        DataGridView2.DataSource = dt
        DataGridView2.RootTable.Columns(0).DataMember = "name_mazaya"
        DataGridView2.RootTable.Columns(1).DataMember = "name_hv"

        DataGridView2.RootTable.Columns(2).DataMember = "code_ghp"
        DataGridView2.RootTable.Columns(3).DataMember = "code_khp"
        DataGridView2.RootTable.Columns(4).DataMember = "code_mhp"
        DataGridView2.RootTable.Columns(5).DataMember = "code_thp"
        DataGridView2.RootTable.Columns(6).DataMember = "code_t2hp"
        DataGridView2.RootTable.Columns(7).DataMember = "code_V1hp"
        DataGridView2.RootTable.Columns(8).DataMember = "code_V2hp"
        DataGridView2.RootTable.Columns(9).DataMember = "codem1"
        DataGridView2.RootTable.Columns(10).DataMember = "codem2"
        DataGridView2.RootTable.Columns(11).DataMember = "codem3"

        Try
            DataGridView2.Focus()
            DataGridView2.Row = -2
            DataGridView2.CurrentColumn = DataGridView2.RootTable.Columns(0)
        Catch ex As Exception
        End Try

        DataGridView2.RootTable.SortKeys.Clear()

        DataGridView2.RootTable.FilterCondition = Nothing
        Try

            DataGridView2.FilterRow.Cells(0).Value = ""
            DataGridView2.FilterRow.Cells(1).Value = ""
            DataGridView2.FilterRow.Cells(2).Value = ""
            DataGridView2.FilterRow.Cells(3).Value = ""
            DataGridView2.FilterRow.Cells(4).Value = ""
            DataGridView2.FilterRow.Cells(5).Value = ""
            DataGridView2.FilterRow.Cells(6).Value = ""
            DataGridView2.FilterRow.Cells(7).Value = ""
            DataGridView2.FilterRow.Cells(8).Value = ""
            DataGridView2.FilterRow.Cells(9).Value = ""
            DataGridView2.FilterRow.Cells(10).Value = ""
            DataGridView2.FilterRow.Cells(11).Value = ""
        Catch ex As Exception
        End Try

        ' Taahodat grid, with the same query shape and exclusions as mazaya and no AzHesabShaks
        ' condition.
        dt = objDbfunctions.FunQry("SELECT         p_ep_hasab_taahodat.codem1,p_ep_hasab_taahodat.codem2,p_ep_hasab_taahodat.codem3,   p_av_moarefi_taahodat.name_taahodat,  case when  p_ep_hasab_taahodat.code_ghp  is null then N'انتخاب با F1' else (select rtrim( code_h) + '-' + name_m from code_hasab where  salmali='" & id_salmali & "' and   p_ep_hasab_taahodat.code_t2hp =  code_t2 AND  p_ep_hasab_taahodat.code_thp =  code_t AND     p_ep_hasab_taahodat.code_mhp =  code_m AND  p_ep_hasab_taahodat.code_khp = code_k AND       p_ep_hasab_taahodat.code_ghp =  code_g AND  p_ep_hasab_taahodat.code_da =  code_da AND  p_ep_hasab_taahodat.code_dy =  code_dy    ) + ' ' +isnull( (select   name_m from zirgroh_vabaste where  salmali='" & id_salmali & "' and   p_ep_hasab_taahodat.codem1 =  code_m1 AND  p_ep_hasab_taahodat.codem2 =  code_m2 AND     p_ep_hasab_taahodat.codem3 =  code_m3 AND  p_ep_hasab_taahodat.code_V1hp = code_groh AND       p_ep_hasab_taahodat.code_V2hp =  code_m AND  p_ep_hasab_taahodat.code_da =  code_da AND  p_ep_hasab_taahodat.code_dy =  code_dy    ) ,'')end  as 'name_hv' ,  p_ep_hasab_taahodat.code_ghp,  p_ep_hasab_taahodat.code_khp,    p_ep_hasab_taahodat.code_mhp,  p_ep_hasab_taahodat.code_thp,  p_ep_hasab_taahodat.code_t2hp,  p_ep_hasab_taahodat.code_V1hp,  p_ep_hasab_taahodat.code_V2hp FROM             p_ep_hasab_taahodat LEFT OUTER JOIN       serch_hasab_vabaste ON  p_ep_hasab_taahodat.codem1 =  serch_hasab_vabaste.code_m1 AND   p_ep_hasab_taahodat.codem2 =  serch_hasab_vabaste.code_m2 AND   p_ep_hasab_taahodat.codem3 =  serch_hasab_vabaste.code_m3 AND    p_ep_hasab_taahodat.code_V2hp =  serch_hasab_vabaste.code_zirgroh AND  p_ep_hasab_taahodat.code_V1hp =  serch_hasab_vabaste.code_groh AND      p_ep_hasab_taahodat.code_t2hp =  serch_hasab_vabaste.code_t2 AND  p_ep_hasab_taahodat.code_thp =  serch_hasab_vabaste.code_t AND     p_ep_hasab_taahodat.code_mhp =  serch_hasab_vabaste.code_m AND  p_ep_hasab_taahodat.code_khp =  serch_hasab_vabaste.code_k AND       p_ep_hasab_taahodat.code_ghp =  serch_hasab_vabaste.code_g AND  p_ep_hasab_taahodat.code_a =  serch_hasab_vabaste.code_a    and  (serch_hasab_vabaste.salmali='" & id_salmali & "' or serch_hasab_vabaste.salmali is null) AND        p_ep_hasab_taahodat.code_sh =  serch_hasab_vabaste.code_sh AND  p_ep_hasab_taahodat.code_b =  serch_hasab_vabaste.code_b AND     p_ep_hasab_taahodat.code_da =  serch_hasab_vabaste.code_da AND  p_ep_hasab_taahodat.code_dy =  serch_hasab_vabaste.code_dy RIGHT OUTER JOIN  p_av_moarefi_taahodat ON  p_ep_hasab_taahodat.code_dy =  p_av_moarefi_taahodat.code_dy AND  p_ep_hasab_taahodat.code_da =  p_av_moarefi_taahodat.code_da AND    p_ep_hasab_taahodat.code_b =  p_av_moarefi_taahodat.code_b AND  p_ep_hasab_taahodat.code_sh =  p_av_moarefi_taahodat.code_sh AND     p_ep_hasab_taahodat.code_a =  p_av_moarefi_taahodat.code_a AND  p_ep_hasab_taahodat.name_taahodat =  p_av_moarefi_taahodat.name_taahodat and (p_ep_hasab_taahodat.code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  or p_ep_hasab_taahodat.code_p is null) where    p_av_moarefi_taahodat.code_a='" & code_a & "'  and  p_av_moarefi_taahodat.code_sh='" & code_sh & "' and  p_av_moarefi_taahodat.code_b='" & code_b & "' and  p_av_moarefi_taahodat.code_da='" & code_da & "' and  p_av_moarefi_taahodat.code_dy='" & code_dy & "' and p_av_moarefi_taahodat.name_taahodat<>N'علی الحساب' and p_av_moarefi_taahodat.name_taahodat<>N'پاداش'  and p_av_moarefi_taahodat.name_taahodat<>N'اضافه کاری'  and p_av_moarefi_taahodat.name_taahodat<>N'مازاد کار' and p_av_moarefi_taahodat.name_taahodat<>N'ماموریت' and p_av_moarefi_taahodat.name_taahodat<>N'کارکرد'   order by  p_av_moarefi_taahodat.name_taahodat  ", ClsFunction.DataType.DataTable)
        DataGridView3.RootTable.FilterCondition = Nothing
        Try
            DataGridView3.FilterRow.Cells(0).Value = ""
            DataGridView3.FilterRow.Cells(1).Value = ""
            DataGridView3.FilterRow.Cells(2).Value = ""
            DataGridView3.FilterRow.Cells(3).Value = ""
            DataGridView3.FilterRow.Cells(4).Value = ""
            DataGridView3.FilterRow.Cells(5).Value = ""
            DataGridView3.FilterRow.Cells(6).Value = ""
            DataGridView3.FilterRow.Cells(7).Value = ""
            DataGridView3.FilterRow.Cells(8).Value = ""
            DataGridView3.FilterRow.Cells(9).Value = ""
            DataGridView3.FilterRow.Cells(10).Value = ""
            DataGridView3.FilterRow.Cells(11).Value = ""
        Catch ex As Exception
        End Try

        Try
            ' A failure here stops before DataGridView3 is rebound, while the other two grids are
            ' already refreshed.
            DataGridView3.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' Same column layout, with name_taahodat in column 0.
        DataGridView3.DataSource = dt
        DataGridView3.RootTable.Columns(0).DataMember = "name_taahodat"
        DataGridView3.RootTable.Columns(1).DataMember = "name_hv"

        DataGridView3.RootTable.Columns(2).DataMember = "code_ghp"
        DataGridView3.RootTable.Columns(3).DataMember = "code_khp"
        DataGridView3.RootTable.Columns(4).DataMember = "code_mhp"
        DataGridView3.RootTable.Columns(5).DataMember = "code_thp"
        DataGridView3.RootTable.Columns(6).DataMember = "code_t2hp"
        DataGridView3.RootTable.Columns(7).DataMember = "code_V1hp"
        DataGridView3.RootTable.Columns(8).DataMember = "code_V2hp"
        DataGridView3.RootTable.Columns(9).DataMember = "codem1"
        DataGridView3.RootTable.Columns(10).DataMember = "codem2"
        DataGridView3.RootTable.Columns(11).DataMember = "codem3"

        Try
            DataGridView3.Focus()
            DataGridView3.Row = -2
            DataGridView3.CurrentColumn = DataGridView3.RootTable.Columns(0)
        Catch ex As Exception
        End Try

        ' Dropping the sort keys keeps the taahodat rows in name order, matching the other two
        ' grids.
        DataGridView3.RootTable.SortKeys.Clear()

        DataGridView3.RootTable.FilterCondition = Nothing
        Try

            DataGridView3.FilterRow.Cells(0).Value = ""
            DataGridView3.FilterRow.Cells(1).Value = ""
            DataGridView3.FilterRow.Cells(2).Value = ""
            DataGridView3.FilterRow.Cells(3).Value = ""
            DataGridView3.FilterRow.Cells(4).Value = ""
            DataGridView3.FilterRow.Cells(5).Value = ""
            DataGridView3.FilterRow.Cells(6).Value = ""
            DataGridView3.FilterRow.Cells(7).Value = ""
            DataGridView3.FilterRow.Cells(8).Value = ""
            DataGridView3.FilterRow.Cells(9).Value = ""
            DataGridView3.FilterRow.Cells(10).Value = ""
            DataGridView3.FilterRow.Cells(11).Value = ""
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' After confirmation, removes the header and all three detail sets for the current person and
    ''' scope. The Enabled check makes F5 follow the lock set by set_sabt.
    ''' </summary>
    Private Sub delete()
        If Me.deleteToolStripButton.Enabled = False Then Exit Sub
        ' Read before the prompt; the result only decides whether the header delete runs.
        dt = objDbfunctions.FunQry("SELECT sabt  from p_ep_hasab where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' reset runs in both branches, so the text boxes are cleared and the lock state recomputed
        ' whether or not a header existed.
        If dt.Rows.Count > 0 Then

            dt = objDbfunctions.FunQry("delete   from p_ep_hasab where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            reset()
        Else

            reset()
        End If
        ' Detail rows are deleted even when no header existed, so detail rows left for this person
        ' and scope are removed as well.
        objDbfunctions.FunQry("  delete from p_ep_hasab_kosorat  where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and  code_a='" & code_a & "'  and  code_sh='" & code_sh & "' and  code_b='" & code_b & "' and  code_da='" & code_da & "' and  code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("  delete from p_ep_hasab_mazaya  where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and  code_a='" & code_a & "'  and  code_sh='" & code_sh & "' and  code_b='" & code_b & "' and  code_da='" & code_da & "' and  code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("  delete from p_ep_hasab_taahodat  where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and  code_a='" & code_a & "'  and  code_sh='" & code_sh & "' and  code_b='" & code_b & "' and  code_da='" & code_da & "' and  code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        ' Reloads the grids. Every definition now shows the fixed text in name_hv, because no
        ' links remain.
        dg1show()
    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub
    ''' <summary>
    ''' Unlocks a saved record. After confirmation sabt is set to '0', and set_sabt re-enables the
    ''' inputs, Save and Delete while disabling Edit. Nothing is reloaded, so the grids and text
    ''' boxes keep what they showed. Until sabt runs again, FormClosing refuses to close the form.
    ''' </summary>
    Private Sub edit()
        If Me.editToolStripButton.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' If no header row exists, this update changes nothing, and set_sabt leaves the form
        ' unlocked as before.
        dt = objDbfunctions.FunQry("update  p_ep_hasab set sabt='0' where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        set_sabt()

    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    ''' <summary>
    ''' Saves the header, rebuilds the three detail tables from the grids, then locks the form
    ''' through set_sabt. The header is written first; if that fails, the detail tables are left
    ''' untouched.
    ''' </summary>
    Private Sub sabt()
        If Me.SaveToolStripButton.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Existence check that chooses an INSERT for a new person and scope or an UPDATE of the
        ' existing row.
        dt = objDbfunctions.FunQry("SELECT sabt  from p_ep_hasab where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        Dim c As New SqlCommand
        ' ExecuteNonQuery needs an open connection, so the one returned by ClsFunction.setcon must
        ' already be open when the command runs below.
        c.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            ' Header values go in as SqlCommand parameters. Each branch adds its own scope
            ' parameters, and the account parameters shared by both statements are added after the
            ' If.
            c.CommandText = "insert into p_ep_hasab(code_p, code_ghp, code_khp, code_mhp, code_thp, code_gep, code_kep, code_mep, code_tep, code_galalhasabh, code_kalalhasabh,  code_malalhasabh, code_talalhasabh, code_galalhasabe, code_kalalhasabe, code_malalhasabe, code_talalhasabe, sabt,code_t2hp, code_V1hp, code_V2hp, code_t2alalhasabh, code_v1alalhasabh, code_v2alalhasabh ,  code_a, code_sh, code_b, code_da, code_dy)values(@code_p, @code_ghp, @code_khp, @code_mhp, @code_thp, @code_gep, @code_kep, @code_mep, @code_tep, @code_galalhasabh, @code_kalalhasabh,  @code_malalhasabh, @code_talalhasabh, @code_galalhasabe, @code_kalalhasabe, @code_malalhasabe, @code_talalhasabe, @sabt,@code_t2hp, @code_V1hp, @code_V2hp, @code_t2alalhasabh, @code_v1alalhasabh, @code_v2alalhasabh ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            c.Parameters.AddWithValue("@code_p", Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text))
            c.Parameters.AddWithValue("@code_a", code_a)
            c.Parameters.AddWithValue("@code_sh", code_sh)
            c.Parameters.AddWithValue("@code_b", code_b)
            c.Parameters.AddWithValue("@code_da", code_da)
            c.Parameters.AddWithValue("@code_dy", code_dy)
        Else
            c.CommandText = " update p_ep_hasab set  code_ghp=@code_ghp, code_khp=@code_khp, code_mhp=@code_mhp, code_thp=@code_thp, code_gep=@code_gep, code_kep=@code_kep, code_mep=@code_mep, code_tep=@code_tep, code_galalhasabh=@code_galalhasabh, code_kalalhasabh=@code_kalalhasabh,  code_malalhasabh=@code_malalhasabh, code_talalhasabh=@code_talalhasabh, code_galalhasabe=@code_galalhasabe, code_kalalhasabe=@code_kalalhasabe, code_malalhasabe=@code_malalhasabe, code_talalhasabe=@code_talalhasabe, sabt=@sabt,code_t2hp=@code_t2hp, code_V1hp=@code_V1hp, code_V2hp=@code_V2hp, code_t2alalhasabh=@code_t2alalhasabh, code_v1alalhasabh=@code_v1alalhasabh, code_v2alalhasabh=@code_v2alalhasabh where code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            c.Parameters.AddWithValue("@code_p", Miritor.C_Frm_Etlate_persnel12.TextBox1.Text)
            c.Parameters.AddWithValue("@code_a", code_a)
            c.Parameters.AddWithValue("@code_sh", code_sh)
            c.Parameters.AddWithValue("@code_b", code_b)
            c.Parameters.AddWithValue("@code_da", code_da)
            c.Parameters.AddWithValue("@code_dy", code_dy)
        End If
        c.Parameters.AddWithValue("@code_ghp", code_ghp)
        c.Parameters.AddWithValue("@code_khp", code_khp)
        c.Parameters.AddWithValue("@code_mhp", code_mhp)
        c.Parameters.AddWithValue("@code_thp", code_thp)
        c.Parameters.AddWithValue("@code_gep", code_gep)
        c.Parameters.AddWithValue("@code_kep", code_kep)
        c.Parameters.AddWithValue("@code_mep", code_mep)
        c.Parameters.AddWithValue("@code_tep", code_tep)
        c.Parameters.AddWithValue("@code_galalhasabh", code_galalhasabh)
        c.Parameters.AddWithValue("@code_kalalhasabh", code_kalalhasabh)
        c.Parameters.AddWithValue("@code_malalhasabh", code_malalhasabh)
        c.Parameters.AddWithValue("@code_talalhasabh", code_talalhasabh)
        c.Parameters.AddWithValue("@code_galalhasabe", code_galalhasabe)
        c.Parameters.AddWithValue("@code_kalalhasabe", code_kalalhasabe)
        c.Parameters.AddWithValue("@code_malalhasabe", code_malalhasabe)
        c.Parameters.AddWithValue("@code_talalhasabe", code_talalhasabe)
        ' sabt is always stored as 1 here, which is the value set_sabt and FormClosing treat as
        ' the locked state.
        c.Parameters.AddWithValue("@sabt", 1)
        c.Parameters.AddWithValue("@code_t2hp", code_t2hp)
        c.Parameters.AddWithValue("@code_V1hp", code_v1hp)
        c.Parameters.AddWithValue("@code_V2hp", code_v2hp)
        c.Parameters.AddWithValue("@code_t2alalhasabh", code_t2alalhasabh)
        c.Parameters.AddWithValue("@code_v1alalhasabh", code_v1alalhasabh)
        c.Parameters.AddWithValue("@code_v2alalhasabh", code_v2alalhasabh)
        Try
            ' On error the message is shown and the method exits before any detail table is
            ' touched and before set_sabt, so the form stays unlocked.
            c.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' All detail work shares one Try with an empty Catch. Any error silently skips the
        ' remaining deletes and inserts, yet set_sabt below still locks the form, because the
        ' header already holds sabt=1.
        Try
            Dim i As Integer
            ' Each detail table is replaced in full. All rows for the person and scope are
            ' deleted, then one row is inserted for each grid row whose code_ghp cell (index 2) is
            ' above 0.
            objDbfunctions.FunQry("  delete from p_ep_hasab_kosorat  where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and  code_a='" & code_a & "'  and  code_sh='" & code_sh & "' and  code_b='" & code_b & "' and  code_da='" & code_da & "' and  code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            If Me.DataGridView1.RowCount > 0 Then

                For i = 0 To Me.DataGridView1.RowCount - 1
                    ' Rows never linked carry NULL, which Val turns into 0, and rows cleared by
                    ' the menu item hold 0, so both are skipped. Example: a row with Cells(2)=3 is
                    ' inserted with Cells(2) to Cells(11) read through Val; a row whose Cells(2)
                    ' is NULL is not inserted.
                    If Val((Me.DataGridView1.GetRows(i).Cells(2).Value).ToString) > 0 Then
                        ' The item name from Cells(0) is trimmed and written as an N-prefixed
                        ' literal. The seven account parts and three codem values come from
                        ' Cells(2) to Cells(11) through Val, and the scope values are trimmed.
                        objDbfunctions.FunQry("insert into   p_ep_hasab_kosorat( code_p, name_kosorat, code_a, code_sh, code_b, code_da, code_dy, code_ghp, code_khp, code_mhp, code_thp, code_t2hp, code_V1hp, code_V2hp,codem1,codem2,codem3)values( '" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "', N'" & Trim(((Me.DataGridView1.GetRows(i).Cells(0).Value).ToString)) & "', '" & Trim(code_a) & "','" & Trim(code_sh) & "' , '" & Trim(code_b) & "','" & Trim(code_da) & "','" & Trim(code_dy) & "' , '" & Val((Me.DataGridView1.GetRows(i).Cells(2).Value).ToString) & "', '" & Val((Me.DataGridView1.GetRows(i).Cells(3).Value).ToString) & "', '" & Val((Me.DataGridView1.GetRows(i).Cells(4).Value).ToString) & "', '" & Val((Me.DataGridView1.GetRows(i).Cells(5).Value).ToString) & "', '" & Val((Me.DataGridView1.GetRows(i).Cells(6).Value).ToString) & "', '" & Val((Me.DataGridView1.GetRows(i).Cells(7).Value).ToString) & "', '" & Val((Me.DataGridView1.GetRows(i).Cells(8).Value).ToString) & "', '" & Val((Me.DataGridView1.GetRows(i).Cells(9).Value).ToString) & "', '" & Val((Me.DataGridView1.GetRows(i).Cells(10).Value).ToString) & "', '" & Val((Me.DataGridView1.GetRows(i).Cells(11).Value).ToString) & "')", ClsFunction.DataType.DataTable)
                    End If
                Next
            End If


            ' Mazaya details are rebuilt the same way from DataGridView2.
            objDbfunctions.FunQry("  delete from p_ep_hasab_mazaya  where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and  code_a='" & code_a & "'  and  code_sh='" & code_sh & "' and  code_b='" & code_b & "' and  code_da='" & code_da & "' and  code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            If Me.DataGridView2.RowCount > 0 Then

                For i = 0 To Me.DataGridView2.RowCount - 1
                    If Val((Me.DataGridView2.GetRows(i).Cells(2).Value).ToString) > 0 Then
                        objDbfunctions.FunQry("insert into   p_ep_hasab_mazaya( code_p, name_mazaya, code_a, code_sh, code_b, code_da, code_dy, code_ghp, code_khp, code_mhp, code_thp, code_t2hp, code_V1hp, code_V2hp,codem1,codem2,codem3)values( '" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "', N'" & Trim((Me.DataGridView2.GetRows(i).Cells(0).Value).ToString) & "', '" & Trim(code_a) & "','" & Trim(code_sh) & "' , '" & Trim(code_b) & "','" & Trim(code_da) & "','" & Trim(code_dy) & "' , '" & Val((Me.DataGridView2.GetRows(i).Cells(2).Value).ToString) & "', '" & Val((Me.DataGridView2.GetRows(i).Cells(3).Value).ToString) & "', '" & Val((Me.DataGridView2.GetRows(i).Cells(4).Value).ToString) & "', '" & Val((Me.DataGridView2.GetRows(i).Cells(5).Value).ToString) & "', '" & Val((Me.DataGridView2.GetRows(i).Cells(6).Value).ToString) & "', '" & Val((Me.DataGridView2.GetRows(i).Cells(7).Value).ToString) & "', '" & Val((Me.DataGridView2.GetRows(i).Cells(8).Value).ToString) & "', '" & Val((Me.DataGridView2.GetRows(i).Cells(9).Value).ToString) & "', '" & Val((Me.DataGridView2.GetRows(i).Cells(10).Value).ToString) & "', '" & Val((Me.DataGridView2.GetRows(i).Cells(11).Value).ToString) & "')", ClsFunction.DataType.DataTable)

                    End If
                Next
            End If
            'taahodat


            objDbfunctions.FunQry("  delete from p_ep_hasab_taahodat  where code_p ='" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "'  and  code_a='" & code_a & "'  and  code_sh='" & code_sh & "' and  code_b='" & code_b & "' and  code_da='" & code_da & "' and  code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            ' Taahodat details are rebuilt from DataGridView3 by the same code_ghp rule.
            If Me.DataGridView3.RowCount > 0 Then

                For i = 0 To Me.DataGridView3.RowCount - 1
                    If Val((Me.DataGridView3.GetRows(i).Cells(2).Value).ToString) > 0 Then
                        objDbfunctions.FunQry("insert into   p_ep_hasab_taahodat( code_p, name_taahodat, code_a, code_sh, code_b, code_da, code_dy, code_ghp, code_khp, code_mhp, code_thp, code_t2hp, code_V1hp, code_V2hp,codem1,codem2,codem3)values( '" & Replace(Trim(Miritor.C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "', N'" & Trim((Me.DataGridView3.GetRows(i).Cells(0).Value).ToString) & "', '" & Trim(code_a) & "','" & Trim(code_sh) & "' , '" & Trim(code_b) & "','" & Trim(code_da) & "','" & Trim(code_dy) & "' , '" & Val((Me.DataGridView3.GetRows(i).Cells(2).Value).ToString) & "', '" & Val((Me.DataGridView3.GetRows(i).Cells(3).Value).ToString) & "', '" & Val((Me.DataGridView3.GetRows(i).Cells(4).Value).ToString) & "', '" & Val((Me.DataGridView3.GetRows(i).Cells(5).Value).ToString) & "', '" & Val((Me.DataGridView3.GetRows(i).Cells(6).Value).ToString) & "', '" & Val((Me.DataGridView3.GetRows(i).Cells(7).Value).ToString) & "', '" & Val((Me.DataGridView3.GetRows(i).Cells(8).Value).ToString) & "', '" & Val((Me.DataGridView3.GetRows(i).Cells(9).Value).ToString) & "', '" & Val((Me.DataGridView3.GetRows(i).Cells(10).Value).ToString) & "', '" & Val((Me.DataGridView3.GetRows(i).Cells(11).Value).ToString) & "')", ClsFunction.DataType.DataTable)

                    End If
                Next
            End If

        Catch ex As Exception
        End Try
        ' Recomputes the lock state from the stored sabt value. After a successful header write
        ' this disables the inputs.
        set_sabt()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    ''' <summary>
    ''' Refuses to leave t1 holding text that has no resolved name in t2: the box is cleared and
    ''' focus returned. Because Shown clears t2 when no name is found, a stored code without a name
    ''' is removed the first time focus leaves t1.
    ''' </summary>
    Private Sub t1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Leave
        If Trim(t1.Text) <> "" And Trim(t2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Clear()
            t1.Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same check for the second pair: text in t5 without a name in t6 is cleared, and focus
    ''' returns to t5.
    ''' </summary>
    Private Sub t5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.Leave

        If Trim(t5.Text) <> "" And Trim(t6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t5.Clear()
            t5.Focus()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' While Save is disabled, any key in the kosorat grid is refused with a message, not only F1,
    ''' so the links of a locked record cannot be changed. F1 on a selected data row opens
    ''' Form_entakhab_hasab_asli_vabaste12 with tag C_Frm_Ep_hesab_hpR.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If Not SaveToolStripButton.Enabled Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If e.KeyCode = Keys.F1 Then
            ' A Row below 0 or a missing CurrentRow means no data row is selected, so the dialog
            ' is not opened.
            If Me.DataGridView1.Row < 0 Or Me.DataGridView1.CurrentRow Is Nothing Then

                Pmsgbox.ShowMessage(1, "لطفا کد ردیف مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Form_entakhab_hasab_asli_vabaste12.active_form = "C_Frm_Ep_hesab_hpR"
            Form_entakhab_hasab_asli_vabaste12.ShowDialog()
            Form_entakhab_hasab_asli_vabaste12.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same rules for the mazaya grid; F1 opens the dialog with tag C_Frm_Ep_hesab_hpRM.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If Not SaveToolStripButton.Enabled Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If e.KeyCode = Keys.F1 Then
            If Me.DataGridView2.Row < 0 Or Me.DataGridView2.CurrentRow Is Nothing Then

                Pmsgbox.ShowMessage(1, "لطفا کد ردیف مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Form_entakhab_hasab_asli_vabaste12.active_form = "C_Frm_Ep_hesab_hpRM"
            Form_entakhab_hasab_asli_vabaste12.ShowDialog()
            Form_entakhab_hasab_asli_vabaste12.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Same rules for the taahodat grid; F1 opens the dialog with tag C_Frm_Ep_hesab_hpTRM.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If Not SaveToolStripButton.Enabled Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If e.KeyCode = Keys.F1 Then
            If Me.DataGridView3.Row < 0 Or Me.DataGridView3.CurrentRow Is Nothing Then

                Pmsgbox.ShowMessage(1, "لطفا کد ردیف مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Form_entakhab_hasab_asli_vabaste12.active_form = "C_Frm_Ep_hesab_hpTRM"
            Form_entakhab_hasab_asli_vabaste12.ShowDialog()
            Form_entakhab_hasab_asli_vabaste12.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Clears the link on the current row of the grid on the selected tab (0 kosorat, 1 mazaya, 2
    ''' taahodat). It first checks the lock, then the selected row, then asks for confirmation. Only
    ''' the grid changes; the database follows on the next sabt.
    ''' </summary>
    Private Sub تعریفپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفپرسنلToolStripMenuItem.Click
        If Not SaveToolStripButton.Enabled Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Me.TabControl1.SelectedTabIndex = 0 Then
            If Me.DataGridView1.Row < 0 Or Me.DataGridView1.CurrentRow Is Nothing Then

                Pmsgbox.ShowMessage(1, "لطفا کد ردیف مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید ردیف فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            ' Cells(1) gets an empty name and Cells(2) to Cells(8) get 0, while codem1 to codem3
            ' in cells 9 to 11 are left as they are. With code_ghp at 0, sabt skips this row, so
            ' its detail row is gone after the next save.
            Me.DataGridView1.CurrentRow.Cells(1).Value = ""
            Me.DataGridView1.CurrentRow.Cells(2).Value = 0
            Me.DataGridView1.CurrentRow.Cells(3).Value = 0
            Me.DataGridView1.CurrentRow.Cells(4).Value = 0
            Me.DataGridView1.CurrentRow.Cells(5).Value = 0
            Me.DataGridView1.CurrentRow.Cells(6).Value = 0
            Me.DataGridView1.CurrentRow.Cells(7).Value = 0
            Me.DataGridView1.CurrentRow.Cells(8).Value = 0
        End If
        ' Each tab index has its own If block. Only one of them can match, because
        ' SelectedTabIndex does not change while this handler runs.
        If Me.TabControl1.SelectedTabIndex = 1 Then
            If Me.DataGridView2.Row < 0 Or Me.DataGridView2.CurrentRow Is Nothing Then

                Pmsgbox.ShowMessage(1, "لطفا کد ردیف مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید ردیف فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            Me.DataGridView2.CurrentRow.Cells(1).Value = ""
            Me.DataGridView2.CurrentRow.Cells(2).Value = 0
            Me.DataGridView2.CurrentRow.Cells(3).Value = 0
            Me.DataGridView2.CurrentRow.Cells(4).Value = 0
            Me.DataGridView2.CurrentRow.Cells(5).Value = 0
            Me.DataGridView2.CurrentRow.Cells(6).Value = 0
            Me.DataGridView2.CurrentRow.Cells(7).Value = 0
            Me.DataGridView2.CurrentRow.Cells(8).Value = 0
        End If

        'taahodat
        If Me.TabControl1.SelectedTabIndex = 2 Then
            If Me.DataGridView3.Row < 0 Or Me.DataGridView3.CurrentRow Is Nothing Then

                Pmsgbox.ShowMessage(1, "لطفا کد ردیف مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید ردیف فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            Me.DataGridView3.CurrentRow.Cells(1).Value = ""
            Me.DataGridView3.CurrentRow.Cells(2).Value = 0
            Me.DataGridView3.CurrentRow.Cells(3).Value = 0
            Me.DataGridView3.CurrentRow.Cells(4).Value = 0
            Me.DataGridView3.CurrentRow.Cells(5).Value = 0
            Me.DataGridView3.CurrentRow.Cells(6).Value = 0
            Me.DataGridView3.CurrentRow.Cells(7).Value = 0
            Me.DataGridView3.CurrentRow.Cells(8).Value = 0

        End If

    End Sub


    Private Sub t1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress
    End Sub
End Class
