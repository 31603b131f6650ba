' Runs a payroll-payment entry form. On load it adds amount columns to the payment tables and
' redefines two views over them. Once shown, it sets visibility and one button's permission from
' settings, then starts a fresh entry. reset and set_sabt share edit_mod and the text of t1 and
' t3: reset clears them, then set_sabt looks up the header whose code is typed in t1 and enables
' or locks inputs and toolbar buttons to match. Every query filters by the five codes code_a,
' code_sh, code_b, code_da and code_dy taken from set_data.
Imports combobox_fensaro.combobox_fensaro
Imports Fensaro.TextboxX_fensaroAll

Partial Public Class M_Frm_As_Pardakht_Hogog1A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enabled and disabled by set_sabt together with the other entry fields.
    ''' </summary>
    Friend WithEvents Combobox_fensaro1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents TextboxX_fensaroAll1 As Fensaro.TextboxX_fensaroAll

    Private Sub M_Frm_As_Pardakht_Hogog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copies the five company key codes from set_data into the form's own fields; the queries
        ' below still read set_data directly.
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy

        ' TDeh takes the main payroll form's toolbar text once, at load, and is not refreshed by
        ' the code shown here.
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
        ' Each added column is NOT NULL with DEFAULT(0), so rows already in the table receive 0
        ' rather than NULL; salAs and mahAs go on the header table, the rest on the detail table.
        objDbfunctions.FunQry(" ALTER  TABLE  p_As_Pardakht_Hogog_sarbarg  ADD   salAs    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER  TABLE  p_As_Pardakht_Hogog_sarbarg  ADD   mahAs    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_As_Pardakht_Hogog  ADD   Bime  numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_As_Pardakht_Hogog  ADD   Maliyat  numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' These columns must exist before the ALTER VIEW statements below run, because both views
        ' name them and a view that names a missing column cannot be defined.
        objDbfunctions.FunQry(" ALTER TABLE p_As_Pardakht_Hogog  ADD   azafekarin  numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_As_Pardakht_Hogog  ADD   mamoriatn  numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_As_Pardakht_Hogog  ADD   jimen  numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_As_Pardakht_Hogog  ADD   eidin  numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_As_Pardakht_Hogog  ADD   mabalg_jozen  numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_As_Pardakht_Hogog  ADD   PayanKar  numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE p_As_Pardakht_Hogog  ADD   PayanKarn  numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' refahi is one of the terms summed into magdar by the Mohasebe view at the end of this
        ' method, so it has to be added before that view is redefined.
        objDbfunctions.FunQry(" ALTER TABLE p_As_Pardakht_Hogog  ADD   refahi  numeric(18, 0)   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

        ' Joins each detail row to personnel, its account link, the chart of accounts, the fiscal
        ' year and its header, all on the five codes with INNER JOIN, so a detail row lacking any
        ' match is dropped. Only zirgroh_vabaste is an outer join: when its code_m is above '0',
        ' code_h becomes trimmed code_h plus code_groh plus code_m, e.g. '1101 ', 2, 3 gives
        ' '110123', and name_h comes from it. With no match code_m is NULL, the test fails, and
        ' hasab_kol's own code and name are used.
        objDbfunctions.FunQry(" ALTER VIEW [dbo].[p_As_Pardakht_Hogog_show] AS SELECT        p_As_Pardakht_Hogog.code, p_As_Pardakht_Hogog.code_p, p_etlate_persnel.name_p, p_etlate_persnel.family_p,  " & _
        "   CASE WHEN zirgroh_vabaste.code_m > '0' THEN rtrim(hasab_kol.code_h) + CAST(zirgroh_vabaste.code_groh AS nvarchar(10)) + CAST(zirgroh_vabaste.code_m AS nvarchar(10))    ELSE hasab_kol.code_h EN" & _
        "D AS code_h, CASE WHEN zirgroh_vabaste.code_m > '0' THEN zirgroh_vabaste.name_m ELSE hasab_kol.name_h END AS name_h, hasab_kol.salmali," & _
        "   p_sal_mali.shoro, p_sal_mali.payan, p_As_Pardakht_Hogog.mabalg_joze, hasab_kol.code_g, hasab_kol.code_k, hasab_kol.code_m, hasab_kol.code_t,     p_As_Pardakht_Hogog.salmali AS Expr1, p_As_Pardakht_Hogog.azafekari, p_As_Pardakht_Hogog.mamoriat, p_As_Pardakht_Hogog.jime, p_As_Pardakht_Hogog.eidi,    p_As_Pardakht_Hogog_sarbarg.sal, p_As_Pardakht_Hogog_sarbarg.mah, p_As_Pardakht_Hogog_sarbarg.noe_mande, p_As_Pardakht_Hogog_sarbarg.sh_sanad,     p_As_Pardakht_Hogog_sarbarg.flag, p_ep_hasab.code_t2hp, p_ep_hasab.code_V1hp, p_ep_hasab.code_V2hp, hasab_kol.code_t2, p_As_Pardakht_Hogog.code_a,      p_As_Pardakht_Hogog.code_sh, p_As_Pardakht_Hogog.code_b, p_As_Pardakht_Hogog.code_da, p_As_Pardakht_Hogog.code_dy, p_As_Pardakht_Hogog.sepordeBarhogog, p_As_Pardakht_Hogog.Bime , p_As_Pardakht_Hogog.Maliyat, p_As_Pardakht_Hogog.azafekarin, p_As_Pardakht_Hogog.mamoriatn, p_As_Pardakht_Hogog.jimen, p_As_Pardakht_Hogog.eidin,p_As_Pardakht_Hogog.mabalg_jozen, p_etlate_persnel.code_mali,p_As_Pardakht_Hogog.PayanKar,p_As_Pardakht_Hogog.PayanKarn , p_As_Pardakht_Hogog.refahi   " & _
        " FROM            p_As_Pardakht_Hogog INNER JOIN" & _
        "    p_etlate_persnel ON p_As_Pardakht_Hogog.code_p = p_etlate_persnel.code_p AND p_As_Pardakht_Hogog.code_a = p_etlate_persnel.code_a AND" & _
        "    p_As_Pardakht_Hogog.code_sh = p_etlate_persnel.code_sh AND p_As_Pardakht_Hogog.code_b = p_etlate_persnel.code_b AND   p_As_Pardakht_Hogog.code_da = p_etlate_persnel.code_da AND p_As_Pardakht_Hogog.code_dy = p_etlate_persnel.code_dy INNER JOIN" & _
        "     p_ep_hasab ON p_As_Pardakht_Hogog.code_p = p_ep_hasab.code_p AND p_As_Pardakht_Hogog.code_a = p_ep_hasab.code_a AND" & _
        "     p_As_Pardakht_Hogog.code_sh = p_ep_hasab.code_sh AND p_As_Pardakht_Hogog.code_b = p_ep_hasab.code_b AND p_As_Pardakht_Hogog.code_da = p_ep_hasab.code_da AND" & _
        "     p_As_Pardakht_Hogog.code_dy = p_ep_hasab.code_dy INNER JOIN" & _
        "    hasab_kol ON p_ep_hasab.code_ghp = hasab_kol.code_g AND p_ep_hasab.code_khp = hasab_kol.code_k AND p_ep_hasab.code_mhp = hasab_kol.code_m AND" & _
        "     p_ep_hasab.code_thp = hasab_kol.code_t AND p_As_Pardakht_Hogog.salmali = hasab_kol.salmali AND p_ep_hasab.code_t2hp = hasab_kol.code_t2 AND" & _
        "    p_ep_hasab.code_a = hasab_kol.code_a AND p_ep_hasab.code_sh = hasab_kol.code_sh AND p_ep_hasab.code_b = hasab_kol.code_b AND" & _
        "    p_ep_hasab.code_da = hasab_kol.code_da AND p_ep_hasab.code_dy = hasab_kol.code_dy INNER JOIN" & _
        "    p_sal_mali ON hasab_kol.salmali = p_sal_mali.code AND hasab_kol.code_a = p_sal_mali.code_a AND hasab_kol.code_sh = p_sal_mali.code_sh AND" & _
        "   hasab_kol.code_b = p_sal_mali.code_b AND hasab_kol.code_da = p_sal_mali.code_da AND hasab_kol.code_dy = p_sal_mali.code_dy INNER JOIN" & _
        "     p_As_Pardakht_Hogog_sarbarg ON p_As_Pardakht_Hogog.salmali = p_As_Pardakht_Hogog_sarbarg.salmali AND p_As_Pardakht_Hogog.code = p_As_Pardakht_Hogog_sarbarg.code AND" & _
        "     p_As_Pardakht_Hogog.code_a = p_As_Pardakht_Hogog_sarbarg.code_a AND p_As_Pardakht_Hogog.code_sh = p_As_Pardakht_Hogog_sarbarg.code_sh AND" & _
        "     p_As_Pardakht_Hogog.code_b = p_As_Pardakht_Hogog_sarbarg.code_b AND p_As_Pardakht_Hogog.code_da = p_As_Pardakht_Hogog_sarbarg.code_da AND" & _
        "    p_As_Pardakht_Hogog.code_dy = p_As_Pardakht_Hogog_sarbarg.code_dy LEFT OUTER JOIN" & _
        "     zirgroh_vabaste ON hasab_kol.code_dy = zirgroh_vabaste.code_dy AND hasab_kol.code_da = zirgroh_vabaste.code_da AND hasab_kol.code_b = zirgroh_vabaste.code_b AND" & _
        "       hasab_kol.code_sh = zirgroh_vabaste.code_sh AND hasab_kol.code_a = zirgroh_vabaste.code_a AND hasab_kol.salmali = zirgroh_vabaste.salmali AND" & _
        "    p_ep_hasab.code_V1hp = zirgroh_vabaste.code_groh AND p_ep_hasab.code_V2hp = zirgroh_vabaste.code_m ", ClsFunction.DataType.DataTable)

        ' magdar adds seven detail amounts, mabalg_joze, azafekari, mamoriat, jime, eidi, refahi
        ' and PayanKar. For example, 1000 + 200 + 0 + 0 + 0 + 50 + 0 gives 1250. Bime, Maliyat and
        ' the columns ending in n are not part of the sum.
        objDbfunctions.FunQry(" ALTER VIEW [dbo].[p_As_Pardakht_Hogog_Mohasebe] AS SELECT        p_As_Pardakht_Hogog.code_p, p_As_Pardakht_Hogog_sarbarg.sal AS sal_jari, p_As_Pardakht_Hogog_sarbarg.mah AS mah_jari,    p_As_Pardakht_Hogog.mabalg_joze + p_As_Pardakht_Hogog.azafekari + p_As_Pardakht_Hogog.mamoriat + p_As_Pardakht_Hogog.jime + p_As_Pardakht_Hogog.eidi + dbo.p_As_Pardakht_Hogog.refahi+ dbo.p_As_Pardakht_Hogog.PayanKar AS magdar,     p_As_Pardakht_Hogog_sarbarg.code_a, p_As_Pardakht_Hogog_sarbarg.code_sh, p_As_Pardakht_Hogog_sarbarg.code_b, p_As_Pardakht_Hogog_sarbarg.code_da,    p_As_Pardakht_Hogog_sarbarg.code_dy, p_As_Pardakht_Hogog_sarbarg.code, p_As_Pardakht_Hogog_sarbarg.salmali, p_As_Pardakht_Hogog.mabalg_joze,     p_As_Pardakht_Hogog.azafekari, p_As_Pardakht_Hogog.mamoriat, p_As_Pardakht_Hogog.jime, p_As_Pardakht_Hogog.eidi FROM            p_As_Pardakht_Hogog INNER JOIN  p_As_Pardakht_Hogog_sarbarg ON p_As_Pardakht_Hogog.salmali = p_As_Pardakht_Hogog_sarbarg.salmali AND p_As_Pardakht_Hogog.code = p_As_Pardakht_Hogog_sarbarg.code AND   " & _
        " p_As_Pardakht_Hogog.code_a = p_As_Pardakht_Hogog_sarbarg.code_a AND p_As_Pardakht_Hogog.code_sh = p_As_Pardakht_Hogog_sarbarg.code_sh AND     " & _
        " p_As_Pardakht_Hogog.code_b = p_As_Pardakht_Hogog_sarbarg.code_b AND p_As_Pardakht_Hogog.code_da = p_As_Pardakht_Hogog_sarbarg.code_da AND  " & _
        " p_As_Pardakht_Hogog.code_dy = p_As_Pardakht_Hogog_sarbarg.code_dy   ", ClsFunction.DataType.DataTable)

    End Sub

    Private Sub M_Frm_As_Pardakht_Hogog1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

    End Sub

    Private Sub Form_As_Pardakht_Hogog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' When NoeMali is 0, the t3 field, its label and ButtonX5 are hidden. Otherwise all three
        ' are shown.
        If set_narmafzar.NoeMali = 0 Then
            LabelX12.Visible = False
            t3.Visible = False
            ButtonX5.Visible = False
        Else
            LabelX12.Visible = True
            t3.Visible = True
            ButtonX5.Visible = True
        End If

        Dim samat As New DataTable
        ' Reads the whole samat row for the current company and tests column 11 by position, so
        ' the column order of samat matters here. With no row, ToolStripButton1 keeps whatever
        ' state it already had.
        samat = objDbfunctions.FunQry(" select * from samat where code_a='" & set_data.code_a & _
                                           "'  and code_sh='" & set_data.code_sh & _
                                           "' and code_b='" & set_data.code_b & _
                                           "' and code_da='" & set_data.code_da & _
                                           "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If samat.Rows.Count > 0 Then
            If samat.Rows(0)(11) = False Then
                ToolStripButton1.Enabled = False
            Else
                ToolStripButton1.Enabled = True
            End If
        End If

        ' Ends by starting a new, empty entry, so the form opens on header code 0 rather than on a
        ' saved document.
        reset()
    End Sub

    Private Sub reset()
        ' set_sabt turns ToolStripButton15 off only in edit mode. So reset does nothing while an
        ' edit is open, and clicking that button cannot discard the edit.
        If ToolStripButton15.Enabled = False Then Exit Sub
        edit_mod = False
        ' This is empty, so at the end of set_sabt t3.Text <> "" is false and c3, c1 and t6 stay
        ' open for a new document unless an amount exists.
        t3.Text = ""
        ' t1 ends up empty. Val of empty text is 0, so set_sabt then looks up header code 0.
        t1.Text = " "
        t1.Clear()
        t2.Focus()
        set_sabt()
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        reset()
    End Sub

    ''' <summary>
    ''' Decides which controls may be used for the header number currently in t1. It reads that
    ''' header's sh_sanad and flag, then either locks the form for viewing or opens it for entry,
    ''' depending on that row and edit_mod.
    ''' </summary>
    Private Sub set_sabt()
        Dim dt As New DataTable
        ' Val keeps only the leading number of t1, so "12x" becomes 12 and empty text becomes 0.
        ' The lookup is limited to the current fiscal year id and the five codes, and only the
        ' first returned row is checked.
        dt = objDbfunctions.FunQry("select sh_sanad,flag from p_As_Pardakht_Hogog_sarbarg where  code='" & Val(t1.Text) & _
                                   "' and  salmali='" & set_data.id_salmali & _
                                   "'      and code_a='" & set_data.code_a & _
                                   "'  and code_sh='" & set_data.code_sh & _
                                   "' and code_b='" & set_data.code_b & _
                                   "' and code_da='" & set_data.code_da & _
                                   "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then

            ' Locks when the header already has a document number, or when flag is set and no edit
            ' is open. A DBNull sh_sanad turns into empty text and counts as 0. For example,
            ' sh_sanad 0 with flag True locks when edit_mod is False but falls through when it is
            ' True; a numbered header always locks.
            If Val(dt.Rows(0)(0).ToString()) > 0 Or (dt.Rows(0)(1) = True And edit_mod = False) Then
                t1.Enabled = True
                t2.Enabled = False
                t6.Enabled = False
                c1.Enabled = False
                t7.Enabled = False
                c2.Enabled = False
                c3.Enabled = False
                t9.Enabled = False
                t11.Enabled = False
                t12.Enabled = False
                t15.Enabled = False
                tt1.Enabled = False
                tt2.Enabled = False
                tt3.Enabled = False
                tt4.Enabled = False
                TextboxX_chekadAll1.Enabled = False
                Combobox_fensaro1.Enabled = False

                ' In the locked state only ToolStripButton11, ToolStripButton15 and navigation
                ' stay usable. ToolStripButton10 and ToolStripButton2, which edit mode turns on,
                ' are off here.
                ToolStripButton10.Enabled = False
                ToolStripButton11.Enabled = True
                ToolStripButton15.Enabled = True
                ToolStripButton2.Enabled = False
                BindingNavigatorMoveFirstItem.Enabled = True
                BindingNavigatorMovePreviousItem.Enabled = True
                BindingNavigatorMoveNextItem.Enabled = True
                BindingNavigatorMoveLastItem.Enabled = True


                If Val(t3.Text) > 0 Then
                    ToolStripButton7.Enabled = True
                    ToolStripButton8.Enabled = True
                    ToolStripButton3.Enabled = ToolStripButton7.Enabled
                Else
                    ToolStripButton7.Enabled = False
                    ToolStripButton8.Enabled = False
                    ToolStripButton3.Enabled = ToolStripButton7.Enabled
                End If

                ' Leaving here skips the enabling below, so the fields locked above stay locked.
                Exit Sub
            End If
        End If

        ' Reached when no header row matched or it was not locked. Edit mode freezes t1 and
        ' navigation, enables ToolStripButton10 and ToolStripButton2, and disables
        ' ToolStripButton15, which also makes reset a no-op. Browse mode reverses this, and
        ' ToolStripButton11 is off in both branches, being on only in the locked state.
        If edit_mod = True Then
            t1.Enabled = False
            ToolStripButton10.Enabled = True
            ToolStripButton11.Enabled = False
            ToolStripButton15.Enabled = False
            ToolStripButton2.Enabled = True
            BindingNavigatorMoveFirstItem.Enabled = False
            BindingNavigatorMovePreviousItem.Enabled = False
            BindingNavigatorMoveNextItem.Enabled = False
            BindingNavigatorMoveLastItem.Enabled = False
        Else
            t1.Enabled = True
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
            ToolStripButton15.Enabled = True
            ToolStripButton2.Enabled = False
            BindingNavigatorMoveFirstItem.Enabled = True
            BindingNavigatorMovePreviousItem.Enabled = True
            BindingNavigatorMoveNextItem.Enabled = True
            BindingNavigatorMoveLastItem.Enabled = True

        End If

        ' Opens every entry field first; the cheque test and the amount test below then close some
        ' of them again.
        t2.Enabled = True
        t6.Enabled = True
        c1.Enabled = True
        t7.Enabled = True
        c2.Enabled = True
        c3.Enabled = True
        t9.Enabled = True
        t11.Enabled = True
        t12.Enabled = True
        t15.Enabled = True
        tt1.Enabled = True
        tt2.Enabled = True
        tt3.Enabled = True
        tt4.Enabled = True

        TextboxX_chekadAll1.Enabled = True
        Combobox_fensaro1.Enabled = True

        ' At c2 index 0 the cheque fields t11, t12, t15 and tt1 to tt4 stay open, and
        ' control_shomare_chek is reloaded from samat.kotrol_sh_chek. With no samat row it keeps
        ' its earlier value. Any other index closes these fields.
        If c2.SelectedIndex = 0 Then
            Dim samat As New DataTable

            samat = objDbfunctions.FunQry("select kotrol_sh_chek from samat       where code_a='" & set_data.code_a & _
                                               "'  and code_sh='" & set_data.code_sh & _
                                               "' and code_b='" & set_data.code_b & _
                                               "' and code_da='" & set_data.code_da & _
                                               "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If samat.Rows.Count > 0 Then
                control_shomare_chek = samat.Rows(0)(0)
            End If

            t11.Enabled = True
            t12.Enabled = True
            t15.Enabled = True
            tt1.Enabled = True
            tt2.Enabled = True
            tt3.Enabled = True
            tt4.Enabled = True
        Else
            t11.Enabled = False
            t12.Enabled = False
            t15.Enabled = False
            tt1.Enabled = False
            tt2.Enabled = False
            tt3.Enabled = False
            tt4.Enabled = False
        End If

        ' t8 has its commas removed before conversion, so "1,250" becomes 1250 and locks c3, c1
        ' and t6. The t3 test is on text, not value, so t3 holding "0" also locks them even though
        ' the buttons below stay off.
        If CDec(Replace(t8.Text, ",", "")) > 0 Or t3.Text <> "" Then
            c3.Enabled = False
            c1.Enabled = False
            t6.Enabled = False
        End If

        ' Val("") is 0, so after reset these buttons stay off until t3 holds a positive number.
        ' ToolStripButton3 always follows ToolStripButton7.
        If Val(t3.Text) > 0 Then
            ToolStripButton7.Enabled = True
            ToolStripButton8.Enabled = True
            ToolStripButton3.Enabled = ToolStripButton7.Enabled
        Else
            ToolStripButton7.Enabled = False
            ToolStripButton8.Enabled = False
            ToolStripButton3.Enabled = ToolStripButton7.Enabled
        End If
    End Sub


End Class
