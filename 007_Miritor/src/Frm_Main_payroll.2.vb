' Handles the menu and button clicks of the main payroll form, where most clicks open one modal
' dialog and then release it. The usual pattern calls ShowDialog on a form's default instance and
' then Dispose, so the next click builds a fresh instance that carries no state over from the last
' session. Some handlers call SetNoeNarmafzar first so that its effect is in place before the
' dialog loads. Two handlers check shared state before opening anything: one branches on NoeMali,
' and the other checks set_data.id_salmali and confirms that the matching p_sal_mali row still
' exists. One handler clears the flag column across many tables through objDbfunctions.FunQry and
' reports success or failure in a message box.
Partial Public Class Frm_Main_payroll
    Inherits System.Windows.Forms.Form

#Region " Allgemeine Events  "

    Private Sub مشخصاتشهرداریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مشخصاتشهرداریToolStripMenuItem.Click
        ' When NoeMali is anything other than 3, the dialog is shown and disposed, and Exit Sub
        ' stops set_data.Lode from running; only when NoeMali equals 3 is no dialog shown, and
        ' set_data.Lode is called instead.
        If NoeMali <> 3 Then
            A_Frm_moshakhasat_shercat.ShowDialog()
            ' Dispose runs only after the modal dialog has closed; VB recreates a disposed default
            ' form instance the next time it is referenced, so each click opens a newly
            ' constructed dialog.
            A_Frm_moshakhasat_shercat.Dispose()
            Exit Sub
        End If
        ' Reached only when NoeMali equals 3.
        set_data.Lode()
    End Sub

    Private Sub معرفیشهرهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles معرفیشهرهToolStripMenuItem.Click
        A_Frm_Shahr.ShowDialog()
        A_Frm_Shahr.Dispose()
    End Sub

    Private Sub معرفیبانکهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles معرفیبانکهاToolStripMenuItem.Click
        A_Frm_Bank.ShowDialog()
        A_Frm_Bank.Dispose()
    End Sub

    Private Sub جدولمالیاتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جدولمالیاتToolStripMenuItem.Click
        ' SetNoeNarmafzar runs before ShowDialog so that whatever it sets is ready when the
        ' dialog's Load handler runs; the other handlers that call it use the same order.
        SetNoeNarmafzar()
        A_Frm_Etelaate_Maliat.ShowDialog()
        A_Frm_Etelaate_Maliat.Dispose()
    End Sub

    Private Sub اطلاعاتبیمهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اطلاعاتبیمهToolStripMenuItem.Click
        ' Same preparation call as the handler above, made before the dialog is shown.
        SetNoeNarmafzar()
        A_Frm_Etelaate_Bime.ShowDialog()
        A_Frm_Etelaate_Bime.Dispose()
    End Sub

    Private Sub تقویمکاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تقویمکاریToolStripMenuItem.Click
        ' A zero id_salmali is treated as no year selected: the dialog is not opened, an error box
        ' is shown and the toolbar text is reset.
        If set_data.id_salmali = 0 Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالي را انتخاب نمائيد", "خطا", MessageBoxButtons.OK, _
           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Leaves ToolStripTextBox5 holding only its label prefix, so no year stays displayed
            ' after the missing selection.
            ToolStripTextBox5.Text = "سال مالي :   "

        Else
            ' The new DataTable is replaced at once by the table that FunQry returns.
            Dim dut As New DataTable
            ' The query is built by concatenation, and each set_data code has its single quotes
            ' doubled by Replace so it stays inside its SQL string literal; a code O'B, for
            ' example, becomes 'O''B'. The five code conditions appear twice joined by and, which
            ' matches the same rows as listing them once.
            dut = objDbfunctions.FunQry("Select code from p_sal_mali where code ='" & set_data.id_salmali & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'        and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)

            ' Zero rows means no p_sal_mali row matches both the selected code and the current
            ' code_a to code_dy combination, so an error is shown and the dialog is skipped; one
            ' or more rows opens it.
            If dut.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "سال مالی انتخاب شده توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                ' Reached only after the existence check has found at least one row.
                A_Frm_Tagvim.ShowDialog()
                A_Frm_Tagvim.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plain show-then-dispose handler with no preparation step and no state check.
    ''' </summary>
    Private Sub واحدهایسازمانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles واحدهایسازمانیToolStripMenuItem.Click
        B_Frm_Vahede_sazemani.ShowDialog()
        B_Frm_Vahede_sazemani.Dispose()
    End Sub
    Private Sub پستهایسازمانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles پستهایسازمانیToolStripMenuItem.Click
        B_Frm_Poste_sazemani.ShowDialog()
        B_Frm_Poste_sazemani.Dispose()
    End Sub
    Private Sub مشاغلبیمهایToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مشاغلبیمهایToolStripMenuItem.Click
        B_Frm_Mashagel.ShowDialog()
        B_Frm_Mashagel.Dispose()
    End Sub
    Private Sub مدرکتحصیلیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مدرکتحصیلیToolStripMenuItem.Click
        C_Frm_madarek.ShowDialog()
        C_Frm_madarek.Dispose()
    End Sub
    Private Sub رشتههایتحصیلیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles رشتههایتحصیلیToolStripMenuItem.Click
        C_Frm_Reshte_tahsili.ShowDialog()
        C_Frm_Reshte_tahsili.Dispose()
    End Sub
    Private Sub اطلاعاتپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اطلاعاتپرسنلToolStripMenuItem.Click
        ' SetNoeNarmafzar is called first so its effect is in place before this dialog loads.
        SetNoeNarmafzar()
        C_Frm_Etlate_persnel12.ShowDialog()
        C_Frm_Etlate_persnel12.Dispose()
    End Sub
    Private Sub معرفیکارکردToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles معرفیکارکردToolStripMenuItem.Click
        D_Frm_Av_Marefi_karkard.ShowDialog()
        D_Frm_Av_Marefi_karkard.Dispose()
    End Sub
    Private Sub معرفیمزایاوکسواتToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles معرفیمزایاوکسواتToolStripMenuItem1.Click
        D_Frm_Av_Marefi_Mazaya1.ShowDialog()
        D_Frm_Av_Marefi_Mazaya1.Dispose()
    End Sub
    Private Sub معرفیکسوراتToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles معرفیکسوراتToolStripMenuItem1.Click
        D_Frm_Av_marefi_Kosorat1.ShowDialog()
        D_Frm_Av_marefi_Kosorat1.Dispose()
    End Sub
    Private Sub معرفیتعهداتکارفرماToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles معرفیتعهداتکارفرماToolStripMenuItem.Click
        D_Frm_Av_marefi_Taahodat_karfarma11.ShowDialog()
        D_Frm_Av_marefi_Taahodat_karfarma11.Dispose()
    End Sub
    Private Sub انواعحکمToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انواعحکمToolStripMenuItem.Click
        F_Frm_Ev_Anvae_Hokm.ShowDialog()
        F_Frm_Ev_Anvae_Hokm.Dispose()
    End Sub
    ''' <summary>
    ''' Bound to both the menu item and ButtonItem21, so either control opens the same dialog after
    ''' the same preparation call.
    ''' </summary>
    Private Sub حکمانفرادیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حکمانفرادیToolStripMenuItem.Click, ButtonItem21.Click
        ' Runs before ShowDialog for the same ordering reason as the other handlers that call it.
        SetNoeNarmafzar()
        F_Frm_Ev_Ahkam.ShowDialog()
        F_Frm_Ev_Ahkam.Dispose()
    End Sub

    Private Sub محلخدمتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles محلخدمتToolStripMenuItem.Click
        B_Frm_Mahal.ShowDialog()
        B_Frm_Mahal.Dispose()
    End Sub

    Private Sub Frm_Main_payroll_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub tayin_magader_pish_farz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tayin_magader_pish_farz.Click
        ' Same show-then-dispose pattern; nothing is checked or prepared beforehand.
        H_Frm_Pishfarz.ShowDialog()
        H_Frm_Pishfarz.Dispose()
    End Sub

    Private Sub ریستشبکهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ریستشبکهToolStripMenuItem.Click
        ' All updates share a single Try, so the first query that throws skips every later update
        ' and the success message; this method does not undo the updates that have already run.
        Try

            ' Each statement has no WHERE clause, so it sets flag to '0' on every row of its
            ' table; the DataTable returned by FunQry is ignored.
            objDbfunctions.FunQry(" update p_setsabt_morakhasi_avaldore set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_morakhasi_mojavez set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_moarefi_kosorat set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_moarefi_mazaya set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_moarefi_morakhasi set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_karkard set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_bank set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_darsade_bazneshastegi set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_estekhdam set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_etelaate_maliat set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_etlate_persnel set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_gorohe_maliati set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_hageBime_taminEjtemai set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_jadvale_maliati set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_kargah set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_keshvar set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_khadamat_darmani set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_madrak set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_mahal set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_ostan set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_poste_sazemani set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_raste set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_reshte set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_sazeman set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_shahr set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_shobe set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_shogl set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_tagvim_datagrid set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_tamin_ejtemai set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_vahed_sazemani set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_vam_fardi set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_moarefi_vam set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_vam_fardi_kasr set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_vam_fardi_tadil set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_moarefi_Sanavat set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_moarefi_eydi set flag='0' ", ClsFunction.DataType.DataTable)

            ' Clears p_setSabt as a whole table, separate from p_setsabt_morakhasi_avaldore, which
            ' was cleared first.
            objDbfunctions.FunQry(" update p_setSabt set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_Ev_kosorat_hokm_kosor set flag='0' ", ClsFunction.DataType.DataTable)


            objDbfunctions.FunQry(" update p_Ev_taahodat_hokm_kosor set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_av_moarefi_taahodat set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_Ev_Hokm_Kosor_moshakhasat set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_Ev_Ahkam_Sayer set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_Ev_Ahkam_Moshakhasat set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_Ev_Anvae_Hokm set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_Ev_Ahkam_Hogog set flag='0' ", ClsFunction.DataType.DataTable)

            ' p_sal_mali, the table the year check above reads, has its flag cleared here too; the
            ' update leaves its code columns untouched, so that check is unaffected.
            objDbfunctions.FunQry(" update p_sal_mali set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_Ev_Etelaate_Mahane set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_tatili set flag='0' ", ClsFunction.DataType.DataTable)


            ' The last three updates cover tables whose names start with p_M_ and p_As_, and they
            ' follow the same whole-table pattern.
            objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog_sarbarg set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_As_Pardakht_alalhasab set flag='0' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update p_As_Pardakht_Hogog_sarbarg set flag='0' ", ClsFunction.DataType.DataTable)

            ' Shown only when every update in the sequence has returned without throwing.
            Pmsgbox.ShowMessage(1, "قفل شبکه باز شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Catch ex As Exception
            ' Any exception from any of the updates lands here and shows one fixed error message;
            ' the exception itself is neither displayed nor kept.
            Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub تهیهنسخهشتیبانToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تهیهنسخهشتیبانToolStripMenuItem.Click
        ' Same show-then-dispose pattern; no preparation call comes before the dialog.
        H_Frm_backup.ShowDialog()
        H_Frm_backup.Dispose()
    End Sub

    Private Sub بازیابینسخهپشتیبانToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles بازیابینسخهپشتیبانToolStripMenuItem.Click
        H_Frm_Restore.ShowDialog()
        H_Frm_Restore.Dispose()
    End Sub

    Private Sub معرفیوامToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles معرفیوامToolStripMenuItem1.Click
        ' Like the other handlers, it opens the dialog modally, so the main form waits until it
        ' closes before Dispose runs.
        D_Frm_Av_Marefi_Vam.ShowDialog()
        D_Frm_Av_Marefi_Vam.Dispose()
    End Sub

    Private Sub وامفردیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles وامفردیToolStripMenuItem.Click
        D_Frm_Av_Vam_Fardi.ShowDialog()
        D_Frm_Av_Vam_Fardi.Dispose()
    End Sub

    Private Sub عیدیوپاداشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles عیدیوپاداشToolStripMenuItem.Click
        ' SetNoeNarmafzar precedes this dialog as well, keeping the same prepare-then-show order.
        SetNoeNarmafzar()
        D_Frm_Av_Eydi.ShowDialog()
        D_Frm_Av_Eydi.Dispose()
    End Sub


    Private Sub معرفیذخیرهسنواتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles معرفیذخیرهسنواتToolStripMenuItem.Click
        ' The last four handlers each open one dialog with no preparation and dispose it once it
        ' closes.
        D_Frm_Av_Sanavat.ShowDialog()
        D_Frm_Av_Sanavat.Dispose()
    End Sub

    Private Sub اولدورهذخیرهسنواتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اولدورهذخیرهسنواتToolStripMenuItem.Click
        D_Frm_Av_Sanavat_Avalye.ShowDialog()
        D_Frm_Av_Sanavat_Avalye.Dispose()
    End Sub

    Private Sub تاریخمبنایمحاسبهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تاریخمبنایمحاسبهToolStripMenuItem.Click
        D_Frm_Av_Sanavat_Tarikh.ShowDialog()
        D_Frm_Av_Sanavat_Tarikh.Dispose()
    End Sub

    Private Sub معرفیمرخصیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles معرفیمرخصیToolStripMenuItem.Click
        D_Frm_Av_Morakhasi.ShowDialog()
        D_Frm_Av_Morakhasi.Dispose()
    End Sub
#End Region
End Class
