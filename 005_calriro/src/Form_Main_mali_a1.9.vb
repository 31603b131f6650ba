' Menu handlers on the main form that open the budget dialogs. Each handler that opens a dialog
' first calls set_data.TestShow. Most then check that ToolStripTextBox5 has text after its tenth
' character, and query budje_date for a flag row matching code_a, code_sh, code_b, code_da,
' code_dy and id_salmali. The MotamemHazine handlers and ثبتاصلاحومتممبودجه need
' sabt_motamem_p='1', while the other amendment handlers need sabt_mosavab='1'. Which dialog opens
' depends on NoeMali, SystemB and salmali, and for the Omrani handlers also on a samat flag. Mode
' is passed through noe_form before ShowDialog, and Option Compare Text makes this file's string
' comparisons case-insensitive.
Option Compare Text

Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Three gates run in order: the access check, a year selection in ToolStripTextBox5, then a
    ''' budje_date row with sabt_motamem_p='1'. The year and row gates show a message and exit on
    ''' failure, while a False from TestShow exits without any message from this handler.
    ''' </summary>
    Private Sub MotamemHazineJari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MotamemHazineJari.Click
        If Not set_data.TestShow("بودجه نویسی", "اصلاح و متمم مصوب هزینه های جاری") Then Exit Sub
        ' Mid from position 11 to the end keeps everything after the first ten characters. Text of
        ' ten characters or fewer gives "", and so does a remainder of only trailing spaces once
        ' RTrim runs, so either case triggers the prompt.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim tblCheck As New DataTable
        ' The SQL is built by concatenating the current unit codes with id_salmali, which goes in
        ' unquoted and is compared as a number. Only the row count is used; the selected
        ' date_pishnahadi is not read.
        tblCheck = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem_p='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & "", ClsFunction.DataType.DataTable)
        If tblCheck.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "بودجه پیشنهادی متمم ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' VB evaluates And before Or, so this reads ((NoeMali = 1 Or (NoeMali = 0 And SystemB))
        ' And salmali >= 1399) Or (salmali >= 1402 And NoeMali = 3). For example, NoeMali = 3 with
        ' salmali = 1401 fails both parts and opens the older form, while salmali = 1402 opens the
        ' 99 form. NoeMali = 0 reaches the 99 form only when SystemB is True and salmali >= 1399.
        If (NoeMali = 1 Or (NoeMali = 0 And SystemB)) And salmali >= 1399 Or (salmali >= 1402 And NoeMali = 3) Then
            Form_Budget_Motamem_Hazine_Jari99.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so each handler calls
            ' Dispose once the modal dialog returns.
            Form_Budget_Motamem_Hazine_Jari99.Dispose()
        Else

            Form_Budget_Motamem_Hazine_Jari.ShowDialog()
            Form_Budget_Motamem_Hazine_Jari.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The gates are the same as in the Jari handler. Afterwards a samat flag decides between
    ''' Form_Budget_Omrani and the pishnahadi Omrani forms.
    ''' </summary>
    Private Sub MotamemHazineOmrani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MotamemHazineOmrani.Click
        If Not set_data.TestShow("بودجه نویسی", "اصلاح و متمم مصوب هزینه های عمرانی") Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim tblCheck As New DataTable

        tblCheck = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem_p='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & "", ClsFunction.DataType.DataTable)
        If tblCheck.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "بودجه پیشنهادی متمم ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim tblOmrani1 As New DataTable

        ' This lookup filters only on the five unit codes and not on the year, so a flagged unit
        ' always gets Form_Budget_Omrani whatever salmali is.
        tblOmrani1 = objDbfunctions.FunQry(" select formatjadisabtbodjeOmrani from samat where  formatjadisabtbodjeOmrani='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

        If tblOmrani1.Rows.Count > 0 Then
            ' noe_form is assigned before ShowDialog because it must already hold the mode, here
            ' 'Budget_Motamem', while the modal dialog runs.
            Form_Budget_Omrani.noe_form = "Budget_Motamem"
            Form_Budget_Omrani.ShowDialog()
            Form_Budget_Omrani.Dispose()
        Else
            ' Omrani1 receives the mode even when the 99 form is chosen. The 99 form keeps its own
            ' noe_form, which is set separately just below.
            Form_Budget_Pishnahadi_Hazine_Omrani1.noe_form = "Budget_Motamem"
            ' Unlike the Jari test, this one has no NoeMali = 3 clause, so NoeMali = 3 always
            ' leads to Form_Budget_Pishnahadi_Hazine_Omrani1 whatever salmali is.
            If (NoeMali = 1 Or (NoeMali = 0 And SystemB)) And salmali >= 1399 Then
                Form_Budget_Pishnahadi_Hazine_Omrani99.noe_form = "Budget_Motamem"
                Form_Budget_Pishnahadi_Hazine_Omrani99.ShowDialog()
                Form_Budget_Pishnahadi_Hazine_Omrani99.Dispose()
            Else
                Form_Budget_Pishnahadi_Hazine_Omrani1.ShowDialog()
                Form_Budget_Pishnahadi_Hazine_Omrani1.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the only dialog-opening handler here with no budje_date prerequisite: after the
    ''' access and year-text checks, Form_Budget_Mosavab1 opens in 'Budget_Pishnahadi' mode.
    ''' </summary>
    Private Sub ثبتبوجهپیشنهادیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتبوجهپیشنهادیToolStripMenuItem.Click
        If Not set_data.TestShow("بودجه نویسی", "ثبت بوجه پیشنهادی") Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Budget_Mosavab1.noe_form = "Budget_Pishnahadi"
        Form_Budget_Mosavab1.ShowDialog()
        Form_Budget_Mosavab1.Dispose()
    End Sub

    ''' <summary>
    ''' No ToolStripTextBox5 check precedes the query; the handler goes straight to the
    ''' sabt_motamem_p prerequisite, then opens Form_Budget_Mosavab1 in 'Budget_Motamem' mode.
    ''' </summary>
    Private Sub ثبتاصلاحومتممبودجهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتاصلاحومتممبودجهToolStripMenuItem.Click
        If Not set_data.TestShow("بودجه نویسی", "ثبت اصلاح و متمم مصوب بودجه") Then Exit Sub
        Dim tblCheck As New DataTable
        tblCheck = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem_p='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & "", ClsFunction.DataType.DataTable)
        If tblCheck.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "بودجه پیشنهادی متمم ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Budget_Mosavab1.noe_form = "Budget_Motamem"
        Form_Budget_Mosavab1.ShowDialog()
        Form_Budget_Mosavab1.Dispose()
    End Sub

    Private Sub ButtonItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem23.Click

    End Sub

    ''' <summary>
    ''' From here through the Omrani handler below, the prerequisite is a budje_date row with
    ''' sabt_mosavab='1' instead of sabt_motamem_p='1'. The error shown when no row is found says
    ''' the approved budget has not been registered.
    ''' </summary>
    Private Sub اصلاحومتممدرآمدهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اصلاحومتممدرآمدهاToolStripMenuItem.Click
        If Not set_data.TestShow("بودجه نویسی", "اصلاح و متمم پیشنهادی درآمدها") Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim tblCheck As New DataTable
        ' The filter matches the earlier check except for the flag column, so a unit and year can
        ' pass one prerequisite and fail the other.
        tblCheck = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_mosavab='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & "", ClsFunction.DataType.DataTable)
        If tblCheck.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Budget_Motamem_Daramad_p.ShowDialog()
        Form_Budget_Motamem_Daramad_p.Dispose()
    End Sub

    Private Sub اصلاحومتمممصوبهزینههایجاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اصلاحومتمممصوبهزینههایجاریToolStripMenuItem.Click
        If Not set_data.TestShow("بودجه نویسی", "اصلاح و متمم پیشنهادی هزینه های جاری") Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim tblCheck As New DataTable
        tblCheck = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_mosavab='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & "", ClsFunction.DataType.DataTable)
        If tblCheck.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The grouping is the same as in the earlier Jari test. For example, NoeMali = 1 with
        ' salmali = 1398 fails and opens Form_Budget_Motamem_Hazine_Jari_p.
        If (NoeMali = 1 Or (NoeMali = 0 And SystemB)) And salmali >= 1399 Or (salmali >= 1402 And NoeMali = 3) Then
            Form_Budget_Motamem_Hazine_Jari_p99.ShowDialog()
            Form_Budget_Motamem_Hazine_Jari_p99.Dispose()
        Else
            Form_Budget_Motamem_Hazine_Jari_p.ShowDialog()
            Form_Budget_Motamem_Hazine_Jari_p.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Like the sabt_motamem_p variant above, no year-text check comes before the query. The mode
    ''' passed, 'Budget_Motamem_P', differs from the Omrani handlers' 'Budget_Motamem_p' only in the
    ''' case of its last letter.
    ''' </summary>
    Private Sub ثبتاصلاحومتمممصوببودجهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتاصلاحومتمممصوببودجهToolStripMenuItem.Click
        If Not set_data.TestShow("بودجه نویسی", "ثبت اصلاح و متمم پیشنهادی بودجه") Then Exit Sub
        Dim tblCheck As New DataTable
        tblCheck = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_mosavab='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & "", ClsFunction.DataType.DataTable)
        If tblCheck.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Budget_Mosavab1.noe_form = "Budget_Motamem_P"
        Form_Budget_Mosavab1.ShowDialog()
        Form_Budget_Mosavab1.Dispose()
    End Sub


    Private Sub اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem.Click
        If Not set_data.TestShow("بودجه نویسی", "اصلاح و متمم پیشنهادی هزینه های عمرانی") Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim tblCheck As New DataTable
        tblCheck = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_mosavab='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & "", ClsFunction.DataType.DataTable)
        If tblCheck.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim tblOmrani As New DataTable

        ' This uses the same year-independent samat flag as MotamemHazineOmrani_Click. Only the
        ' mode passed on differs, here 'Budget_Motamem_p'.
        tblOmrani = objDbfunctions.FunQry(" select formatjadisabtbodjeOmrani from samat where  formatjadisabtbodjeOmrani='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

        If tblOmrani.Rows.Count > 0 Then
            Form_Budget_Omrani.noe_form = "Budget_Motamem_p"
            Form_Budget_Omrani.ShowDialog()
            Form_Budget_Omrani.Dispose()
        Else
            Form_Budget_Pishnahadi_Hazine_Omrani1.noe_form = "Budget_Motamem_p"
            ' NoeMali = 3 again falls to Form_Budget_Pishnahadi_Hazine_Omrani1, whereas the Jari
            ' handler above opens its 99 form when salmali >= 1402.
            If (NoeMali = 1 Or (NoeMali = 0 And SystemB)) And salmali >= 1399 Then
                Form_Budget_Pishnahadi_Hazine_Omrani99.noe_form = "Budget_Motamem_p"
                Form_Budget_Pishnahadi_Hazine_Omrani99.ShowDialog()
                Form_Budget_Pishnahadi_Hazine_Omrani99.Dispose()
            Else
                Form_Budget_Pishnahadi_Hazine_Omrani1.ShowDialog()
                Form_Budget_Pishnahadi_Hazine_Omrani1.Dispose()
            End If

        End If
    End Sub


    ''' <summary>
    ''' On every edit, ToolStripTextBox1 is copied into the status bar with leading and trailing
    ''' spaces removed by Trim.
    ''' </summary>
    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        ToolStripStatusLabel1.Text = Trim(ToolStripTextBox1.Text)
    End Sub

    ''' <summary>
    ''' The handlers from here to the end of the class have empty bodies, so these events do nothing
    ''' beyond the controls' default behaviour.
    ''' </summary>
    Private Sub ToolStripTextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox2.TextChanged

    End Sub

    Private Sub ToolStripTextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox3.TextChanged

    End Sub

    Private Sub ToolStripTextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox5.TextChanged

    End Sub

    Private Sub ToolStripTextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox4.TextChanged

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

    End Sub

    Private Sub انتخابعکسپسزمینهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انتخابعکسپسزمینهToolStripMenuItem.Click

    End Sub

    Private Sub ثبتاسنادToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتاسنادToolStripMenuItem.Click

    End Sub
End Class
