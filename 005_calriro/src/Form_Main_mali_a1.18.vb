' Menu and toolbar click handlers of the main form that open the modal windows for payments,
' installments, document lists, statements, fund requests, contracts and income records, plus
' several plain data classes and a Win32 time structure. Every handler first checks the
' financial-year box ToolStripTextBox5 and stops with a prompt when nothing follows its first ten
' characters. Four handlers call TestShow before that check and stop without any message when it
' returns False. Some handlers set a mode number, titles or layout on the target form before
' calling ShowDialog, because the modal call blocks and nothing is changed after it returns.
' Option Compare Text makes the string equality tests in this file use text comparison rather than
' binary comparison.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.DataRowView
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Collections.Generic
Imports Newtonsoft.Json
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the payment form in the opening-balance mode for the fund, after reshaping it to a
    ''' single full-size grid.
    ''' </summary>
    Private Sub اولدورهToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles اولدورهToolStripMenuItem.Click
        ' Mid from position 11 drops the first ten characters and RTrim drops trailing spaces, so
        ' a text of ten characters or fewer, or one with only spaces after position ten, counts as
        ' no year selected. For example, a 14-character text ending in four digits passes. Passing
        ' Len as the length just means "to the end", since Mid clamps an overlong length.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            ' The Persian prompt asks the user to select the financial year; the handler then
            ' exits without opening anything.
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Apart from the titles, noepay is the only difference from the next handler: 2 here and 3
        ' there.
        Form_Kh_Pardakht1.noepay = 2
        Form_Kh_Pardakht1.Text = "اول دوره نزد صندوق"
        ' Hiding Tab2 and then enlarging TabControl1 and DataGridView1 lets the grid fill the
        ' freed space. The grid is 11 pixels narrower and 48 pixels shorter than the tab control,
        ' which leaves room for its borders and tab strip.
        Form_Kh_Pardakht1.Tab2.Visible = False
        Form_Kh_Pardakht1.TabControl1.Size = New System.Drawing.Size(998, 554)
        Form_Kh_Pardakht1.TabControl1.Location = New System.Drawing.Point(7, 23)
        Form_Kh_Pardakht1.DataGridView1.Size = New System.Drawing.Size(987, 506)
        ' The leading spaces push the caption text sideways in the adorner, so keep the padding if
        ' the wording changes.
        Form_Kh_Pardakht1.OfficeFormAdorner1.ApplicationName = "                                                                                                                           اول دوره نزد صندوق"
        ' ShowDialog blocks until the dialog closes, so every property above must be set before
        ' this call to take effect for this opening.
        Form_Kh_Pardakht1.ShowDialog()
    End Sub


    ''' <summary>
    ''' Same preparation as the fund opening-balance handler, but with noepay 3 and the
    ''' returned-items title. Both handlers set the same five properties, so each run fully
    ''' overwrites what the other left on Form_Kh_Pardakht1.
    ''' </summary>
    Private Sub اولدورهبرگشتیToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles اولدورهبرگشتیToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_Pardakht1.noepay = 3
        Form_Kh_Pardakht1.Text = "اول دوره نزد برگشتی"
        Form_Kh_Pardakht1.Tab2.Visible = False
        Form_Kh_Pardakht1.TabControl1.Size = New System.Drawing.Size(998, 554)
        Form_Kh_Pardakht1.TabControl1.Location = New System.Drawing.Point(7, 23)
        Form_Kh_Pardakht1.DataGridView1.Size = New System.Drawing.Size(987, 506)
        Form_Kh_Pardakht1.OfficeFormAdorner1.ApplicationName = "                                                                                                                           اول دوره نزد برگشتی"
        Form_Kh_Pardakht1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the installment definition dialog, with no preparation beyond the year check.
    ''' </summary>
    Private Sub تعریفاقساطToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles تعریفاقساطToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_Tarif_Agsat1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens Form_Kh_Tarif_Agsatjarayem1, while ButtonItem57 opens Form_Kh_Tarif_Agsatjarayem.
    ''' These are two distinct names, so a change to one does not reach the other.
    ''' </summary>
    Private Sub ButtonItem51_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItem51.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_Tarif_Agsatjarayem1.ShowDialog()
    End Sub

    Private Sub گزارشصورتریزاقلامToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles گزارشصورتریزاقلامToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Moror_sorataglam1.ShowDialog()
    End Sub

    Private Sub گزارشمعاملاتفصلیToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles گزارشمعاملاتفصلیToolStripMenuItem1.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Morormoamelat.ShowDialog()
    End Sub


    ''' <summary>
    ''' TestShow runs before the year check, so a False result ends the click even when no year is
    ''' selected, and no prompt is shown here.
    ''' </summary>
    Private Sub بستنحسابهایبودجهایToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles بستنحسابهایبودجهایToolStripMenuItem.Click
        If TestShow("ثبت اسناد", "بستن حسابهای موقت") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Or evaluates both flags rather than short-circuiting. If neither SystemKh nor SystemKh7
        ' is set, the click passes both checks and then does nothing visible.
        If Fensaro.set_narmafzar.SystemKh Or Fensaro.set_narmafzar.SystemKh7 Then
            Form_bastan_hasabKhB.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens Form_SoratKh as the financial position statement. This handler and the next two share
    ''' one shape and differ only in the title and in Noe 1, 2 or 3.
    ''' </summary>
    Private Sub ButtonItem52_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItem52.Click
        If TestShow("ثبت اسناد", "بستن حسابهای موقت") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The form opens only when NoeVorod equals 1. For any other value, the handler ends
        ' silently after passing both checks.
        If NoeVorod = 1 Then
            Form_SoratKh.Text = "                                            صورت وضعيت مالي "
            Form_SoratKh.OfficeFormAdorner1.DocumentName = "                                            صورت وضعيت مالي "

            ' Noe is set after the titles but before ShowDialog, so the dialog sees the mode from
            ' its first display.
            Form_SoratKh.Noe = 1
            Form_SoratKh.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Same sequence as ButtonItem52, with the receipts and payments title and Noe 2.
    ''' </summary>
    Private Sub ButtonItem53_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItem53.Click
        If TestShow("ثبت اسناد", "بستن حسابهای موقت") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If NoeVorod = 1 Then
            Form_SoratKh.Text = "                                            صورت دریافت و پرداخت "
            Form_SoratKh.OfficeFormAdorner1.DocumentName = "                                            صورت دریافت و پرداخت "

            ' Noe 2 is the second of the three statement modes set on the same Form_SoratKh.
            Form_SoratKh.Noe = 2
            Form_SoratKh.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as ButtonItem52, with the cash-flow title and Noe 3.
    ''' </summary>
    Private Sub ButtonItem54_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItem54.Click
        If TestShow("ثبت اسناد", "بستن حسابهای موقت") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If NoeVorod = 1 Then
            Form_SoratKh.Text = "                                            صورت جریان وجوه نقد "
            Form_SoratKh.OfficeFormAdorner1.DocumentName = "                                            صورت جریان وجوه نقد "

            ' Noe 3 is the last of the three statement modes set on Form_SoratKh by these
            ' handlers.
            Form_SoratKh.Noe = 3
            Form_SoratKh.ShowDialog()

        End If
    End Sub
    ''' <summary>
    ''' Opens Form_chape_sanad_hazineh after the year check only. No TestShow is called here, unlike
    ''' the statement buttons above it.
    ''' </summary>
    Private Sub ButtonItem55_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItem55.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_chape_sanad_hazineh.ShowDialog()
    End Sub


    ''' <summary>
    ''' ToolStripMenuItem4 to ToolStripMenuItem7 each open one document-list form after the same
    ''' year check, with no other setup.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_AsnadSarrsidShodeh1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens Form_Kh_AsnadDarjaryanVosol1, following the same pattern as ToolStripMenuItem4.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_AsnadDarjaryanVosol1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens Form_Kh_AsnadVosola, following the same pattern as ToolStripMenuItem4.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem6.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_AsnadVosola.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens Form_Kh_AsnadNekol, following the same pattern as ToolStripMenuItem4.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem7.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_AsnadNekol.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens Form_moro_asnadDel with no mode or title set, so it shows whatever state it currently
    ''' holds.
    ''' </summary>
    Private Sub ButtonItem56_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItem56.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_moro_asnadDel.ShowDialog()
    End Sub


    ''' <summary>
    ''' Opens Form_kartableKh after the year check.
    ''' </summary>
    Private Sub کارتابلToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles کارتابلToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_kartableKh.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens Form_Kh_Tarif_Agsatjarayem, which is not the same name as the one ButtonItem51 opens.
    ''' </summary>
    Private Sub ButtonItem57_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItem57.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_Tarif_Agsatjarayem.ShowDialog()
    End Sub

    ''' <summary>
    ''' The request and allocation handlers open Form_Kh_Darkhast1 and Form_Kh_Takhsis1 with no
    ''' state passed in.
    ''' </summary>
    Private Sub درخواستوجهToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles درخواستوجهToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_Darkhast1.ShowDialog()
    End Sub

    Private Sub تخصیصوجهToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles تخصیصوجهToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_Takhsis1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens Form_Moror_Daryaft after the year check.
    ''' </summary>
    Private Sub مروردریافتToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles مروردریافتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Moror_Daryaft.ShowDialog()
    End Sub


    ''' <summary>
    ''' Opens Form_Tarife_Gharardad after the year check.
    ''' </summary>
    Private Sub قراردادToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles قراردادToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Tarife_Gharardad.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens Form_Kh_DaryaftList after the year check.
    ''' </summary>
    Private Sub ButtonItem58_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItem58.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_DaryaftList.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens Form_Kh_Mororetebarat after the year check.
    ''' </summary>
    Private Sub مروراعتباراتToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles مروراعتباراتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Kh_Mororetebarat.ShowDialog()
    End Sub

    ''' <summary>
    ''' The income-entry handler and the following report handler open separate forms,
    ''' Form_DaramadTax and Form_Moror_DaramadTax, each guarded only by the year check.
    ''' </summary>
    Private Sub ثبتدرآمدپایانهمودیانToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ثبتدرآمدپایانهمودیانToolStripMenuItem1.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_DaramadTax.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens Form_Moror_DaramadTax. This is the last handler, and it has the same guard as all the
    ''' others.
    ''' </summary>
    Private Sub گزارشدرآمدپایانهمودیانToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles گزارشدرآمدپایانهمودیانToolStripMenuItem1.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Moror_DaramadTax.ShowDialog()
    End Sub

    ''' <summary>
    ''' A nested class of public fields and no behavior. Json.NET, which this file imports,
    ''' serializes public fields under their own names by default, so renaming a field would change
    ''' the key it produces.
    ''' </summary>
    Public Class MyDetail
        Public Username As String
        Public Password As String
    End Class

    ''' <summary>
    ''' Every field is a String, including StatusCode and IsSuccess, so code reading it must compare
    ''' text rather than numbers or Booleans.
    ''' </summary>
    Public Class MyDetail2
        Public Data As String
        Public StatusCode As String
        Public Message As String
        Public IsSuccess As String
    End Class

    ''' <summary>
    ''' A header with one list of MyDetail4 lines. DocDetails starts as Nothing and must be assigned
    ''' a list before items can be added.
    ''' </summary>
    Public Class MyDetail3
        Public VillageCode As String
        Public FinancialYear As String
        Public DocDate As String
        Public Description As String
        Public DocDetails As List(Of MyDetail4)
    End Class

    ''' <summary>
    ''' Debtor and Creditor are Decimal, which holds base-10 amounts exactly. A value like 0.1 sums
    ''' without the rounding drift Double would give.
    ''' </summary>
    Public Class MyDetail4
        Public HeadLineCode As Integer
        Public Debtor As Decimal
        Public Creditor As Decimal
        Public Description As String
    End Class

    ''' <summary>
    ''' The same shape as MyDetail3 plus an Integer ParentDocId, which defaults to 0 when it is not
    ''' set.
    ''' </summary>
    Public Class MyDetail5
        Public VillageCode As String
        Public ParentDocId As Integer
        Public FinancialYear As String
        Public DocDate As String
        Public Description As String
        Public DocDetails As List(Of MyDetail4)
    End Class

    ''' <summary>
    ''' All seven fields are Strings, so any codes held here keep leading zeros and are compared as
    ''' text.
    ''' </summary>
    Public Class MyDetailSanad
        Public code_s As String
        Public salmali As String
        Public code_da As String
        Public code_dy As String
        Public code_a As String
        Public code_sh As String
        Public code_b As String
    End Class

    ''' <summary>
    ''' The eight 16-bit fields follow the order of the Win32 SYSTEMTIME structure, 16 bytes in all.
    ''' VB structures use sequential layout by default, so reordering the fields would break
    ''' marshaling to native functions that expect that layout.
    ''' </summary>
    Private Structure SYSTEMTIME
        Public wYear As Short
        Public wMonth As Short
        Public wDayOfWeek As Short
        Public wDay As Short
        Public wHour As Short
        Public wMinute As Short
        Public wSecond As Short
        Public wMilliseconds As Short
    End Structure
End Class
