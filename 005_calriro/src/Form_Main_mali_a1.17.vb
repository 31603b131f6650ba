' Menu and toolbar handlers on the main form open the program's dialogs modally, each after
' checking that ToolStripTextBox5 holds something past its tenth character and otherwise asking
' the user to select a fiscal year. Many handlers first call set_data.TestShow with a menu-group
' and item pair and return quietly when it answers False, so that check always comes before the
' fiscal-year prompt. Before showing a dialog, several handlers set state on the shared default
' form instance, such as noe_form, Noe, Tag or module-level filter strings, so one dialog class
' can serve several menu entries. A timer animates a red status label, and one item starts the
' Windows calculator. Option Compare Text makes every string comparison in this file a text
' comparison rather than a binary one.
Option Compare Text

Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Mid from position 11 with length Len(text) returns everything after the first ten
        ' characters, clipped at the end of the string. If the text is ten characters or shorter,
        ' Mid returns "". RTrim then removes trailing spaces, so a 10-character prefix followed by
        ' three spaces also counts as no fiscal year selected.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            ' The message reads "please select the fiscal year". Exit Sub stops the handler, so
            ' the dialog below never opens without a selected year.
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' ShowDialog is modal, so this handler does not return until the dialog closes.
        Form_sorataglam2.ShowDialog()
    End Sub


    Private Sub tagiir_ramze_karbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tagiir_ramze_karbar.Click
        ' A False result from TestShow ends the handler before the fiscal-year check, so the user
        ' gets no fiscal-year message for an entry that TestShow refuses.
        If set_data.TestShow("زیرسیستم ها", "مغایرت بانکی") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The dialog opens only after both checks above pass.
        Form_MogayratBank.ShowDialog()
    End Sub


    Private Sub ButtonItem34_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItem34.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Sod.ShowDialog()
    End Sub


    Private Sub ButtonItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem35.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As New DataTable
        ' The query returns the code_s values of sanad1 rows with noe=1 in the current salmali,
        ' built by concatenating id_salmali into the SQL text. Only whether any row comes back is
        ' used below.
        dt = objDbfunctions.FunQry(" select code_s from sanad1 where noe=1 and salmali=" & id_salmali & "", ClsFunction.DataType.DataTable)
        ' The dialog is refused only when both conditions hold. Zero rows with NoeMali = 4 shows
        ' the error "temporary accounts have not been closed". Zero rows with NoeMali = 3, or one
        ' row with NoeMali = 4, goes on to open Form_Tarazname. Because VB's And does not
        ' short-circuit, both operands are always evaluated.
        If dt.Rows.Count < 1 And NoeMali = 4 Then
            Pmsgbox.ShowMessage(1, "حسابهای موقت بسته نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Tarazname.ShowDialog()
    End Sub

    Private Sub آدرسToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles آدرسToolStripMenuItem.Click
        ' This handler has the same order of checks as the others: the TestShow gate first, then
        ' the fiscal-year text, then the modal dialog.
        If set_data.TestShow("زیرسیستم ها", "دفتر تلفن") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_AddressAll.ShowDialog()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try
            ' The label changes only while sa is non-empty and the label is red. Any exception
            ' inside the block is swallowed, so a failing tick leaves the label as it was.
            If sa <> "" And ToolStripStatusLabel10.ForeColor = Color.Red Then
                ToolStripStatusLabel10.Text = ToolStripStatusLabel10.Text
                ' Each tick shows the first ia characters of sa until the label is as long as sa.
                ' Then one tick clears it and resets ia to 1. Trace with sa = "ABC" and ia = 1:
                ' the ticks show "A", "AB", "ABC", then "" (ia reset to 1 and raised to 2). The
                ' next tick shows "AB", so cycles after the first start at two characters.
                If Len(ToolStripStatusLabel10.Text) <> Len(sa) Then
                    ToolStripStatusLabel10.Text = Mid(sa, 1, ia)
                Else
                    ToolStripStatusLabel10.Text = ""
                    ia = 1
                End If
                ' The increment runs on both branches, which is why a reset to 1 becomes 2 before
                ' the next tick.
                ia = ia + 1
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ماشینحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ماشینحسابToolStripMenuItem.Click
        ' Wait = False starts calc.exe without blocking the UI thread, and NormalFocus gives the
        ' new window focus.
        Shell("calc.exe", AppWinStyle.NormalFocus, False)
    End Sub

    Private Sub ButtonItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem40.Click
        If set_data.TestShow("گزارش تراز آزمایشی", "مرور حسابها") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' These five module-level strings and ShartZirk are set to "" and Tag to 0 before each
        ' open from this menu item. A session started here therefore begins with them empty, not
        ' with values left over from an earlier use of the shared form instance.
        shartForm_MororHesabK = ""
        shartForm_MororHesabM = ""
        shartForm_MororHesabT1 = ""
        shartForm_MororHesabT2 = ""
        shartForm_MororHesabV1 = ""
        Form_MororHesab1.ShartZirk = ""
        Form_MororHesab1.Tag = 0
        Form_MororHesab1.ShowDialog()
    End Sub

    Private Sub ButtonItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem38.Click
        If set_data.TestShow("گزارش تراز آزمایشی", "گزارش مقایسه ای") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Tag is set to 0 on the default Form_MororHesab2 instance before the dialog opens, so an
        ' entry from here never carries a Tag left by another caller.
        Form_MororHesab2.Tag = 0
        Form_MororHesab2.ShowDialog()
    End Sub

    Private Sub ButtonItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem43.Click
        If set_data.TestShow("گزارش دفاتر", "دفتر حساب مراکز هزینه") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' Tag is "1" only while the modal dialog is open from this entry. The assignment after
        ' ShowDialog runs once the dialog closes and puts "0" back, so a later open that does not
        ' set Tag sees "0".
        Form_Daftare_Hesab.Tag = "1"
        Form_Daftare_Hesab.ShowDialog()
        Form_Daftare_Hesab.Tag = "0"
    End Sub

    Private Sub ButtonItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem45.Click
        ' This handler follows the same pattern as the cost-centre ledger handler above: gate,
        ' fiscal-year check, Tag "1" during the modal session, then back to "0".
        If set_data.TestShow("گزارش تراز آزمایشی", "تراز حسابهای مراکز هزینه") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' ShowDialog blocks, so the reset to "0" two lines later happens only after the user
        ' closes Form_Taraze_Vabaste11.
        Form_Taraze_Vabaste11.Tag = "1"
        Form_Taraze_Vabaste11.ShowDialog()
        Form_Taraze_Vabaste11.Tag = "0"
    End Sub

    Private Sub ButtonItem46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem46.Click
        If set_data.TestShow("گزارش تراز آزمایشی", "تراز حساب مراکز هزینه") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The Tag is raised to "1" for this open and restored to "0" after close, as with
        ' Form_Taraze_Vabaste11.
        Form_Taraze_Vabaste_Hesab.Tag = "1"
        Form_Taraze_Vabaste_Hesab.ShowDialog()
        Form_Taraze_Vabaste_Hesab.Tag = "0"
    End Sub

    Private Sub Form_Main_mali_a1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged

    End Sub
    Private Sub ButtonItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem47.Click
        ' The TestShow pair for this item differs from the trial-balance and ledger pairs above.
        ' The gate and fiscal-year order stays the same.
        If set_data.TestShow("گزارش دسته چکها", "دفتر چک") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Morore_Daste_Chek.ShowDialog()
    End Sub
    Private Sub پیشبینیتعهداتقطعيسنواتيToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles پیشبینیتعهداتقطعيسنواتيToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Form_Budget_Masarefp opens with no mode value set here, unlike Form_Budget_Masaref2
        ' below.
        Form_Budget_Masarefp.ShowDialog()
    End Sub

    Private Sub مصوبتعهداتقطعيسنواتيToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مصوبتعهداتقطعيسنواتيToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' One Form_Budget_Masaref2 instance serves three menu entries. noe_form must be assigned
        ' before ShowDialog so the form sees this entry's mode: "Budget_Mosavab" here,
        ' "Budget_Motamem_P" and "Budget_Motamem" in the next two handlers. The value is not reset
        ' after close.
        Form_Budget_Masaref2.noe_form = "Budget_Mosavab"
        Form_Budget_Masaref2.ShowDialog()
    End Sub

    Private Sub اصلاحومتتمپیشنهادیتعهداتقطعيسنواتيToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اصلاحومتتمپیشنهادیتعهداتقطعيسنواتيToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' noe_form is overwritten on every open, so a value left from a previous entry cannot leak
        ' into this one.
        Form_Budget_Masaref2.noe_form = "Budget_Motamem_P"
        Form_Budget_Masaref2.ShowDialog()
    End Sub

    Private Sub اصلاحومتمممصوبتعهداتقطعيسنواتيToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اصلاحومتمممصوبتعهداتقطعيسنواتيToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Same dialog as the two handlers above, opened in the "Budget_Motamem" mode.
        Form_Budget_Masaref2.noe_form = "Budget_Motamem"
        Form_Budget_Masaref2.ShowDialog()
    End Sub

    Private Sub پیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles پیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Form_Budget_ManabeMasaref is shared by four entries, each writing its own noe_form
        ' before the modal open: "Budget_Pishnahadi", "Budget_Mosavab", "Budget_Motamem_P" and
        ' "Budget_Motamem".
        Form_Budget_ManabeMasaref.noe_form = "Budget_Pishnahadi"
        Form_Budget_ManabeMasaref.ShowDialog()
    End Sub

    Private Sub مصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The "Budget_Mosavab" string is the same one given to Form_Budget_Masaref2, but it goes
        ' to a different form.
        Form_Budget_ManabeMasaref.noe_form = "Budget_Mosavab"
        Form_Budget_ManabeMasaref.ShowDialog()
    End Sub

    Private Sub اصلاحومتممپیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اصلاحومتممپیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The order must be kept: mode assignment first, ShowDialog second. Swapping them would
        ' open the dialog with whatever noe_form the previous entry left.
        Form_Budget_ManabeMasaref.noe_form = "Budget_Motamem_P"
        Form_Budget_ManabeMasaref.ShowDialog()
    End Sub

    Private Sub اصلاحومتمممصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اصلاحومتمممصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' This is the last of the four modes set on the shared Form_Budget_ManabeMasaref instance.
        Form_Budget_ManabeMasaref.noe_form = "Budget_Motamem"
        Form_Budget_ManabeMasaref.ShowDialog()
    End Sub

    Private Sub صورتوضعیتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles صورتوضعیتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Only the fiscal-year check guards this dialog. No TestShow gate runs here.
        Form_soratvazyat.ShowDialog()
    End Sub

    Private Sub گزارشمعاملاتفصلیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشمعاملاتفصلیToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Like the handler above, this one has only the fiscal-year guard before the modal open.
        Form_Morormoamelat.ShowDialog()
    End Sub



    Private Sub ButtonItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem49.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Form_hazf_asnad_koli is guarded only by the fiscal-year text check.
        Form_hazf_asnad_koli.ShowDialog()
    End Sub

    Private Sub ButtonItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem50.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The fiscal-year guard is the sole precondition for Form_Kh_DaryaftListA.
        Form_Kh_DaryaftListA.ShowDialog()
    End Sub


    Private Sub تعریفشرکتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفشرکتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Form_Kh_PardakhtAmaliyat serves three menu entries, told apart by Noe: 1 here, 2 and 3
        ' in the next two handlers. Noe has to be set before ShowDialog and is left at that value
        ' after the dialog closes.
        Form_Kh_PardakhtAmaliyat.Noe = 1
        Form_Kh_PardakhtAmaliyat.ShowDialog()
    End Sub

    Private Sub برگشتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برگشتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Noe = 2 selects the second of the three modes of the shared Form_Kh_PardakhtAmaliyat
        ' instance.
        Form_Kh_PardakhtAmaliyat.Noe = 2
        Form_Kh_PardakhtAmaliyat.ShowDialog()
    End Sub

    Private Sub عودتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles عودتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Noe = 3 is the third mode. Each handler overwrites Noe, so the value from a previous
        ' open never carries over.
        Form_Kh_PardakhtAmaliyat.Noe = 3
        Form_Kh_PardakhtAmaliyat.ShowDialog()
    End Sub

End Class
