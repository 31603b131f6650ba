' Menu handlers of the main form that open modal dialogs after guard checks. Most first call
' set_data.TestShow with two labels and stop when it returns False. Every menu handler then
' requires a fiscal year to appear in ToolStripTextBox5 from its eleventh character on. Some pick
' the dialog to open from set_narmafzar settings. The closing-entry path also queries the sanad
' table, using the year in TextBox5 and the scope codes held in set_data.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports Microsoft.Office.Interop
Imports DevComponents.DotNetBar
Imports System.Drawing.Color

Partial Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form


    Private Sub تعریفمراکزهزینهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفمراکزهزینهToolStripMenuItem.Click
        If set_data.TestShow("اطلاعات پایه", "تعریف حساب وابسته") = False Then Exit Sub
        ' Mid from position 11 keeps only the text after the first ten characters. Text of ten
        ' characters or fewer, or only spaces after them, gives an empty result and shows the
        ' prompt.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            ' The dialog reads the year id from its sal property, so it must be set before
            ' ShowDialog.
            Form_tarif_hasab_Vabaste.sal = set_data.id_salmali
            Form_tarif_hasab_Vabaste.ShowDialog()
        End If
    End Sub


    Private Sub بستنحسابهایموقتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles بستنحسابهایموقتToolStripMenuItem.Click
        If set_data.TestShow("ثبت اسناد", "بستن حسابهای موقت") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' NoeVorod = 1 is tested first, so it wins over NoeMali. NoeMali = 3 chooses the second
        ' dialog only when NoeVorod is not 1, and every other case opens the third.
        If set_narmafzar.NoeVorod = 1 Then
            Form_bastan_hasabKh.ShowDialog()
        ElseIf set_narmafzar.NoeMali = 3 Then
            Form_bastan_hasabDeh.ShowDialog()
        Else
            Form_bastan_hasabSh.ShowDialog()
        End If
    End Sub
    Private Sub سنداختتامیهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles سنداختتامیهToolStripMenuItem.Click

        If set_data.TestShow("ثبت اسناد", "سند اختتامیه") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Nets debits minus credits, sum(mab_bad)-sum(mab_bas), per account key for code_g 10, 11
        ' and 12 in the year and scope. HAVING drops balanced accounts, so an account with 500 on
        ' each side returns no row.
        Dim DT As New DataTable
        DT = objDbfunctions.FunQry(" select  code_g,code_k,code_m,code_t,code_mh,code_h_m,name_m,name_ma,sum(mab_bad)-sum(mab_bas),code_h from sanad where salmali=" & Trim(TextBox5.Text) & " and  (code_g=10 or code_g=11 or code_g=12) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' group by code_g,code_k,code_m,code_t,code_mh,code_h_m,name_m,name_ma,code_h   having (sum(mab_bad)-sum(mab_bas)) <> 0  order by code_g , code_k ,code_m,code_t,code_mh", ClsFunction.DataType.DataTable)
        ' Rows with noe=1 are required only when some such account still has a balance. With none
        ' left, the check is skipped and the dialog opens directly.
        If DT.Rows.Count > 0 Then
            ' DT is reused for the second query, which fetches noe=1 rows in the same year and
            ' scope. Zero rows stops the handler with an error message.
            DT = objDbfunctions.FunQry("select * from sanad where salmali=" & Trim(TextBox5.Text) & " and noe=1 And code_a='" & set_data.code_a & "' And code_sh ='" & set_data.code_sh & "' And code_b ='" & set_data.code_b & "' And code_da ='" & set_data.code_da & "' And code_dy ='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If DT.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "حسابهای موقت ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If

        End If

        ' NoeMali = 3 selects the alternative closing dialog, and any other value opens the
        ' default one.
        If set_narmafzar.NoeMali = 3 Then
            Form_Sanad_EkhtetamyDeh.ShowDialog()
        Else
            Form_Sanad_Ekhtetamy.ShowDialog()
        End If
    End Sub


    Private Sub سندافتتاحیهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles سندافتتاحیهToolStripMenuItem.Click


        If set_data.TestShow("ثبت اسناد", "سند افتتاحیه") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Form_sanad_aftatahe.ShowDialog()

    End Sub
    ''' <summary>
    ''' Runs only the year check, with no TestShow call, before opening the dialog.
    ''' </summary>
    Private Sub تعریفپروژهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Form_Tarif_Proje.ShowDialog()

    End Sub

    Private Sub انتخابشرکتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انتخابشرکتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The dialog instance is configured before ShowDialog (noepay = 1, caption, visible Tab2,
        ' enlarged tab control and grid), so it opens in this layout.
        Form_Kh_Pardakht1.noepay = 1
        Form_Kh_Pardakht1.Text = "پرداخت"
        Form_Kh_Pardakht1.Tab2.Visible = True
        Form_Kh_Pardakht1.TabControl1.Size = New Size(998, 400)
        Form_Kh_Pardakht1.TabControl1.Location = New Point(7, 177)
        Form_Kh_Pardakht1.DataGridView1.Size = New Size(987, 350)

        ' The leading spaces pad the caption shown by the adorner.
        Form_Kh_Pardakht1.OfficeFormAdorner1.ApplicationName = "                                                                                                                           پرداخت"
        Form_Kh_Pardakht1.ShowDialog()

    End Sub

    Private Sub Form_Main_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub

    ''' <summary>
    ''' Entering ToolStripTextBox1 immediately moves focus to TextBox1, so the tool strip box never
    ''' keeps keyboard focus.
    ''' </summary>
    Private Sub ToolStripTextBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Enter
        Me.ActiveControl = TextBox1
    End Sub
End Class
