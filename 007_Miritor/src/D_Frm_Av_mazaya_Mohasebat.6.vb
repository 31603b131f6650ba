' Decides whether the calculation formula of the item named in TextBoxX16 may be changed, and lets
' the user unlock a saved formula. set_sabt first confirms that the item exists for the current
' frm_name and the code_* selection. It then reads the sabt flag from p_av{frm_name}_mohasebat and
' enables either the edit button alone or the save/delete buttons and the formula keypad. edite
' runs from the edit button and refuses to unlock when a salary or bonus calculation already
' covers the item's issue month or later; otherwise it clears sabt and calls set_sabt again to
' refresh the controls. Both methods reuse the shared dt field and read frm_name and the code_*
' fields, so those must be set before either runs.
Partial Public Class D_Frm_Av_mazaya_Mohasebat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every path, including the early jump, ends at label k, so the t1/t2 state is always
    ''' recomputed after the buttons are set.
    ''' </summary>
    Private Sub set_sabt()

        ' For the three frm_name values mazaya, Sanavat and Eydi, the table name is
        ' p_max_sal_soder joined directly to frm_name; any other value uses the p_max_salsodore_
        ' prefix with an underscore. Single quotes in the item name are doubled so the N'...'
        ' literal stays intact.
        If frm_name = "mazaya" Or frm_name = "Sanavat" Or frm_name = "Eydi" Then
            dt = objDbfunctions.FunQry("SELECT  code_makhfi  FROM   p_max_sal_soder" & frm_name & " where name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi = '" & code_khososiat & "'", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT  code_makhfi  FROM   p_max_salsodore_" & frm_name & " where name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi = '" & code_khososiat & "'", ClsFunction.DataType.DataTable)
        End If


        ' With no matching row, the item is unknown for this selection, so every button including
        ' edit is disabled and the sabt lookup is skipped by jumping to k.
        If dt.Rows.Count < 1 Then

            saveToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            deleteToolStripButton.Enabled = False
            ButtonX2.Enabled = False
            orB.Enabled = False
            ButtonX2.Enabled = False
            notB.Enabled = False
            andB.Enabled = False
            ButtonX_float.Enabled = False
            bozorgtarMosaviB.Enabled = False
            kuchektarMosaviB.Enabled = False
            namosaviB.Enabled = False
            ButtonX_0.Enabled = False
            ButtonX_2.Enabled = False
            ButtonX_3.Enabled = False
            kuchektarB.Enabled = False
            ButtonX_back.Enabled = False
            bozorgtarB.Enabled = False
            ButtonX_1.Enabled = False
            ButtonX_5.Enabled = False
            ButtonX_6.Enabled = False
            ButtonX18.Enabled = False
            ButtonX19.Enabled = False
            ButtonX_4.Enabled = False
            ButtonX_8.Enabled = False
            ButtonX_9.Enabled = False
            ButtonX_mosavi.Enabled = False
            ButtonX_7.Enabled = False
            ButtonX_zarb.Enabled = False
            ButtonX_jam.Enabled = False
            ButtonX_menha.Enabled = False
            ButtonX_tagsim.Enabled = False
            GoTo k
        End If
        ' The calculation row is matched on code_khososiat, while the lookup above matched the
        ' same value against code_makhfi.
        dt = objDbfunctions.FunQry("select sabt from p_av" & frm_name & "_mohasebat where  name_" & frm_name & "=N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat='" & code_khososiat & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ' A true sabt means the formula is saved and locked: only edit stays enabled, and the
            ' keypad and save/delete are disabled.
            If dt.Rows(0)(0) = True Then

                editToolStripButton.Enabled = True
                saveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                ButtonX2.Enabled = False
                orB.Enabled = False
                ButtonX2.Enabled = False
                notB.Enabled = False
                andB.Enabled = False
                ButtonX_float.Enabled = False
                bozorgtarMosaviB.Enabled = False
                kuchektarMosaviB.Enabled = False
                namosaviB.Enabled = False
                ButtonX_0.Enabled = False
                ButtonX_2.Enabled = False
                ButtonX_3.Enabled = False
                kuchektarB.Enabled = False
                ButtonX_back.Enabled = False
                bozorgtarB.Enabled = False
                ButtonX_1.Enabled = False
                ButtonX_5.Enabled = False
                ButtonX_6.Enabled = False
                ButtonX18.Enabled = False

                ButtonX19.Enabled = False
                ButtonX_4.Enabled = False
                ButtonX_8.Enabled = False
                ButtonX_9.Enabled = False
                ButtonX_mosavi.Enabled = False
                ButtonX_7.Enabled = False
                ButtonX_zarb.Enabled = False
                ButtonX_jam.Enabled = False
                ButtonX_menha.Enabled = False
                ButtonX_tagsim.Enabled = False
            Else
                saveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                ButtonX2.Enabled = True
                orB.Enabled = True
                ButtonX2.Enabled = True
                notB.Enabled = True
                andB.Enabled = True
                ButtonX_float.Enabled = True
                bozorgtarMosaviB.Enabled = True
                kuchektarMosaviB.Enabled = True
                namosaviB.Enabled = True
                ButtonX_0.Enabled = True
                ButtonX_2.Enabled = True
                ButtonX_3.Enabled = True
                kuchektarB.Enabled = True
                ButtonX_back.Enabled = True
                bozorgtarB.Enabled = True
                ButtonX_1.Enabled = True
                ButtonX_5.Enabled = True
                ButtonX_6.Enabled = True
                ButtonX18.Enabled = True
                ButtonX19.Enabled = True
                ButtonX_4.Enabled = True
                ButtonX_8.Enabled = True
                ButtonX_9.Enabled = True
                ButtonX_mosavi.Enabled = True
                ButtonX_7.Enabled = True
                ButtonX_zarb.Enabled = True
                ButtonX_jam.Enabled = True
                ButtonX_menha.Enabled = True
                ButtonX_tagsim.Enabled = True
                ' set_enable is called only in the two unlocked branches, after the blanket
                ' enabling above.
                set_enable()
            End If
        Else
            ' With no calculation row yet, the form is put in the same unlocked state as an
            ' unsaved row, so a new formula can be entered.
            saveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = True
            editToolStripButton.Enabled = False
            ButtonX2.Enabled = True
            orB.Enabled = True
            ButtonX2.Enabled = True
            notB.Enabled = True
            andB.Enabled = True
            ButtonX_float.Enabled = True
            bozorgtarMosaviB.Enabled = True
            kuchektarMosaviB.Enabled = True
            namosaviB.Enabled = True
            ButtonX_0.Enabled = True
            ButtonX_2.Enabled = True
            ButtonX_3.Enabled = True
            kuchektarB.Enabled = True
            ButtonX_back.Enabled = True
            bozorgtarB.Enabled = True
            ButtonX_1.Enabled = True
            ButtonX_5.Enabled = True
            ButtonX_6.Enabled = True
            ButtonX18.Enabled = True
            ButtonX19.Enabled = True
            ButtonX_4.Enabled = True
            ButtonX_8.Enabled = True
            ButtonX_9.Enabled = True
            ButtonX_mosavi.Enabled = True
            ButtonX_7.Enabled = True
            ButtonX_zarb.Enabled = True
            ButtonX_jam.Enabled = True
            ButtonX_menha.Enabled = True
            ButtonX_tagsim.Enabled = True
            set_enable()
        End If
k:
        ' t1 and t2 are enabled only for three specific insurance-share item names, and only while
        ' edit is disabled. That covers both the unlocked states and the case where the item was
        ' not found.
        If (Trim(TextBoxX16.Text) = "بیمه تامین اجتماعی سهم کارگر" Or Trim(TextBoxX16.Text) = "بیمه خدمات درمانی سهم کارمند" Or Trim(TextBoxX16.Text) = "بیمه بازنشستگی سهم کارمند") And Not (editToolStripButton.Enabled) Then
            t1.Enabled = True
            t2.Enabled = True

        Else
            t1.Enabled = False
            t2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The guard means edite only acts when set_sabt left the formula locked; in every other state
    ''' the click does nothing.
    ''' </summary>
    Private Sub edite()
        If Not (editToolStripButton.Enabled) Then
            Exit Sub
        End If
        Dim amalkar As String

        Dim dthour As DataTable
        ' amalkar becomes a one-letter prefix for the noe_amalkar LIKE filter, chosen by which
        ' sub-form is visible. The checks run in order, so if several are visible the last one
        ' wins (t over o over M). If none is visible, amalkar stays empty and the pattern '%'
        ' matches any noe_amalkar.
        amalkar = ""


        If D_Frm_Av_Marefi_Mazaya1.Visible Then
            amalkar = "M"
        End If
        If D_Frm_Av_marefi_Kosorat1.Visible Then
            amalkar = "o"
        End If
        If D_Frm_Av_marefi_Taahodat_karfarma11.Visible Then
            amalkar = "t"
        End If


        ' Column 0 is the item's issue year and column 1 its issue month; both bound the period
        ' checks below.
        dt = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor from p_av_" & frm_name & "_khososiat where  name_" & frm_name & "=N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi='" & code_khososiat & "'", ClsFunction.DataType.DataTable)

        If D_Frm_Av_Marefi_Mazaya1.Visible Then
            ' The bonus check runs only when the mazaya sub-form shows the bonus item in
            ' TextBoxX9, NoeMali is not 3, and an issue row exists.
            If D_Frm_Av_Marefi_Mazaya1.TextBoxX9.Text.Trim() = "عیدی و پاداش" And NoeMali <> 3 And dt.Rows.Count > 0 Then
                dthour = New DataTable
                ' The period test matches any calculation in the issue month or later. For issue
                ' year 1402 and month 7, rows for 1402/7, 1402/12 and 1403/1 match, but 1402/6
                ' does not. Val turns a blank or non-numeric value into 0.
                dthour = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_EydiSarbarg where  code_estakhdam = '" & code_estakhdam & "'  and (sal_jari>'" & Val(dt.Rows(0)(0).ToString) & "' or (sal_jari='" & Val(dt.Rows(0)(0).ToString) & "' and mah_jari>='" & Val(dt.Rows(0)(1).ToString) & "'))     ", ClsFunction.DataType.DataTable)
                If dthour.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " برای ماه فوق عیدی محاسبه شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
        End If

        ' When no issue row exists, both period checks are skipped and unlocking goes ahead.
        If dt.Rows.Count > 0 Then
            dthour = New DataTable
            ' Only rows with magdar above zero for this item name, amalkar prefix and organisation
            ' codes count as an existing salary calculation; any such row in the period blocks the
            ' edit.
            dthour = objDbfunctions.FunQry("  SELECT  magdar  from p_M_Mohasebe_Hogog  where magdar>'0' and  (name_amalkar = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "')   and noe_amalkar like '" & amalkar & "%' and code_estekhdam = '" & code_estakhdam & "'  and (sal_jari>'" & Val(dt.Rows(0)(0).ToString) & "' or (sal_jari='" & Val(dt.Rows(0)(0).ToString) & "' and mah_jari>='" & Val(dt.Rows(0)(1).ToString) & "'))      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dthour.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        ' sabt is re-read just before it is changed, so a row deleted by another user since
        ' set_sabt ran is detected and the form is cleared with reset instead of updating nothing.
        dt = objDbfunctions.FunQry("select sabt from p_av" & frm_name & "_mohasebat where  name_" & frm_name & "=N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat='" & code_khososiat & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset()
            Exit Sub
        End If
        ' Only an explicit No cancels; any other result continues to the update.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Setting sabt to '0' unlocks the formula; set_sabt then reads it as not saved and enables
        ' save, delete and the keypad.
        objDbfunctions.FunQry("update p_av" & frm_name & "_mohasebat set sabt='0' where  name_" & frm_name & "=N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat='" & code_khososiat & "'", ClsFunction.DataType.DataTable)

        set_sabt()

    End Sub

    ''' <summary>
    ''' The edit button only delegates; all checks and the state refresh happen in edite.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edite()
    End Sub


End Class
