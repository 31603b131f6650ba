' Menu click handlers on the main form that open modal dialogs for warehouse, asset and request
' work. Every handler except the settings one and the two empty ones first checks that
' ToolStripTextBox5 has visible text after its tenth character. If it doesn't, the handler shows a
' message asking the user to select the fiscal year and stops; otherwise it shows the target form
' with ShowDialog, which blocks the main form until that dialog closes. Four handlers also look up
' the anbar rows for the year in TextBox5. With exactly one row they prefill its code and name
' into the target dialog; otherwise they open Form_entakhab_anbar_a1 with a numeric form value
' that identifies the caller. The settings handler skips the year check and instead fills shared
' calriro.set_data values before opening a new settings form.
Imports System.Linq
Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Metro


Partial Public Class Form_main
    Inherits Form
    ''' <summary>
    ''' Eight 16-bit fields in the same order as the Win32 SYSTEMTIME struct. A VB Structure lays
    ''' out its fields sequentially by default, so this declaration order is also the binary layout
    ''' and must not be rearranged.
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

    ''' <summary>
    ''' Each menu handler below repeats this guard before opening its dialog, so a change to the
    ''' fiscal-year rule has to be made in every one of them.
    ''' </summary>
    Private Sub موجودیاولدورهریالیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles موجودیاولدورهریالیToolStripMenuItem.Click


        ' Mid with start 11 and length Len(text) returns everything from the eleventh character to
        ' the end. For a text of 10 characters or fewer, Mid returns an empty string. For a
        ' 14-character text whose last four characters are spaces, RTrim leaves an empty string.
        ' Both cases show the message; any non-space character at position 11 or later lets the
        ' handler continue.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            ' The arguments pass the standard OK button, the information icon and right-aligned
            ' text into Pmsgbox.ShowMessage. The handler then ends, so no dialog opens while the
            ' year is unset.
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            ' ShowDialog is modal, so this handler returns only after the dialog has been closed.
            Form_mojode_aval_dorea_r1.ShowDialog()

        End If
    End Sub

    Private Sub کاردکسکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کاردکسکالاToolStripMenuItem.Click

        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_kardaks_kalaa1.ShowDialog()

        End If
    End Sub

    Private Sub گزارشانبارداریToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشانبارداریToolStripMenuItem1.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_gozaresh_Anbardaria.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Unlike the plain handlers, this one first decides whether a warehouse can be picked
    ''' automatically before it opens the receipt form.
    ''' </summary>
    Private Sub حوالهانبارمقداریToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حوالهانبارمقداریToolStripMenuItem1.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' The New DataTable is replaced by FunQry's result on the next line and is never
            ' filled itself.
            Dim dt_anbar_mali As New DataTable
            ' The year filter reads TextBox5, not the ToolStripTextBox5 checked by the guard.
            ' Replace doubles each single quote so the value stays inside the SQL literal; for
            ' example, a'b becomes a''b. The query selects code first and name second, and the
            ' column indexes below depend on that order.
            dt_anbar_mali = objDbfunctions.FunQry("SELECT code,name  FROM anbar where  salmali='" & Replace(TextBox5.Text, "'", "''") & "'", ClsFunction.DataType.DataTable)
            ' The match must be exact. Zero rows and two or more rows both fall to the selection
            ' form, so a year with several warehouses always asks the user to choose.
            If dt_anbar_mali.Rows.Count = 1 Then
                ' Column 0 is code and column 1 is name. A DBNull value turns into an empty string
                ' through ToString, so a null code leaves the box blank. The values are set before
                ' ShowDialog so they are in place when the dialog opens.
                Form_Gabz_Anbar_riyali1.TextBox7.Text = Trim(dt_anbar_mali.Rows(0).Item(0).ToString)
                Form_Gabz_Anbar_riyali1.TextBox8.Text = Trim(dt_anbar_mali.Rows(0).Item(1).ToString)




                Form_Gabz_Anbar_riyali1.ShowDialog()
            Else
                ' The value 1 tells the selection form that this request came from the receipt
                ' handler. The other callers below use 7, 8 and 10, so each number must stay
                ' unique to its caller.
                Form_entakhab_anbar_a1.form = 1
                Form_entakhab_anbar_a1.ShowDialog()

            End If

        End If
    End Sub

    Private Sub انتقالبینانبارهاToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انتقالبینانبارهاToolStripMenuItem1.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_entegal_anbar_r1.ShowDialog()

        End If

    End Sub

    Private Sub دفترانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دفترانبارToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_gozarsh_anbar.ShowDialog()

        End If
    End Sub

    Private Sub گزارشاموالToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشاموالToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_gozarsh_amval.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' This handler follows the same single-warehouse shortcut as the receipt handler above, but
    ''' targets a different form and passes a different selector value.
    ''' </summary>
    Private Sub قبضاموالToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles قبضاموالToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim dt_anbar_mali As New DataTable
            dt_anbar_mali = objDbfunctions.FunQry("SELECT code,name  FROM anbar where  salmali='" & Replace(TextBox5.Text, "'", "''") & "'", ClsFunction.DataType.DataTable)
            ' This is the same exact-one-row rule: only a single anbar row for the year skips the
            ' selection form.
            If dt_anbar_mali.Rows.Count = 1 Then
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox7.Text = Trim(dt_anbar_mali.Rows(0).Item(0).ToString)
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox8.Text = Trim(dt_anbar_mali.Rows(0).Item(1).ToString)




                Form_Gabz_Anbar_riyali_amvalSanad1.ShowDialog()
            Else
                ' The value 7 identifies this asset-receipt caller to Form_entakhab_anbar_a1.
                Form_entakhab_anbar_a1.form = 7
                Form_entakhab_anbar_a1.ShowDialog()

            End If

        End If
    End Sub

    ''' <summary>
    ''' This handler follows the same lookup pattern, but the target form keeps the warehouse name
    ''' in a different box.
    ''' </summary>
    Private Sub حوالهاموالToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حوالهاموالToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim dt_anbar_mali As New DataTable
            dt_anbar_mali = objDbfunctions.FunQry("SELECT code,name  FROM anbar where  salmali='" & Replace(TextBox5.Text, "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt_anbar_mali.Rows.Count = 1 Then
                Form_Havale_Anbar_riyali_amval.TextBox7.Text = Trim(dt_anbar_mali.Rows(0).Item(0).ToString)
                ' Here the name goes into TextBox10, not TextBox8 as in the other prefilling
                ' handlers, so the two columns land in TextBox7 and TextBox10.
                Form_Havale_Anbar_riyali_amval.TextBox10.Text = Trim(dt_anbar_mali.Rows(0).Item(1).ToString)




                Form_Havale_Anbar_riyali_amval.ShowDialog()
            Else
                ' The value 8 identifies this caller to the selection form.
                Form_entakhab_anbar_a1.form = 8
                Form_entakhab_anbar_a1.ShowDialog()

            End If

        End If
    End Sub

    Private Sub فروشاموالToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فروشاموالToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_forosh_amval.ShowDialog()

        End If
    End Sub

    Private Sub موجودیاولدورهمقداریToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles موجودیاولدورهمقداریToolStripMenuItem1.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_mojode_aval_dore_amval.ShowDialog()

        End If
    End Sub

    Private Sub موجودیاولدورهاموالواحدهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles موجودیاولدورهاموالواحدهاToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_mojode_aval_dore_amval_vahedha.ShowDialog()

        End If
    End Sub

    Private Sub مقادیرپیشفرضToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مقادیرپیشفرضToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_pish_farzea.ShowDialog()

        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub نقلوانتقالاموالبینواحدهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نقلوانتقالاموالبینواحدهاToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_entegal_amval.ShowDialog()

        End If
    End Sub

    Private Sub مرورانبارواموالToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مرورانبارواموالToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_moro_anbarmval.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Which of two purchase-request forms opens depends on a shared setting, read each time the
    ''' menu item is clicked.
    ''' </summary>
    Private Sub درخواستخریدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles درخواستخریدToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim dt_anbar_mali As New DataTable
            ' Only the exact string "1" picks Form_DarkhastKharid1. Any other value, including an
            ' empty string or "0", opens Form_DarkhastKharid2.
            If Fensaro.set_data.SabtDarkhatKharid = "1" Then
                Form_DarkhastKharid1.ShowDialog()
            Else


                Form_DarkhastKharid2.ShowDialog()
            End If

        End If
    End Sub

    ''' <summary>
    ''' This second menu item skips the setting check and always opens Form_DarkhastKharid2,
    ''' whatever SabtDarkhatKharid holds.
    ''' </summary>
    Private Sub درخواستخریدToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles درخواستخریدToolStripMenuItem1.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_DarkhastKharid2.ShowDialog()

        End If
    End Sub

    Private Sub درخواستکارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles درخواستکارToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_DarkhastKar1.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' This handler has no fiscal-year guard, so it runs even when ToolStripTextBox5 is empty.
    ''' </summary>
    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        ' A fresh instance is created on each click, so no state from an earlier settings window
        ' carries over into the form object itself.
        Dim [for] = New calriro.Form_Tanzimat1
        ' If codesalmali holds text that does not convert to a number, CInt throws here, before
        ' any dialog is shown.
        calriro.set_data.id_salmali = CInt(codesalmali)
        ' The five code fields are reset to "0" on every open. They live on the shared set_data,
        ' so they stay "0" after the dialog closes unless the dialog itself changes them.
        calriro.set_data.code_b = "0"
        calriro.set_data.code_a = "0"
        calriro.set_data.code_da = "0"
        calriro.set_data.code_dy = "0"
        calriro.set_data.code_sh = "0"
        ' The id and code values are assigned before ShowDialog so the form can read them as it
        ' opens.
        [for].ShowDialog()
    End Sub

    ''' <summary>
    ''' This handler and the next one open the same Form_DarkhastAsAnbar, so both menu items lead to
    ''' one dialog.
    ''' </summary>
    Private Sub درخواستکالاازانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles درخواستکالاازانبارToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_DarkhastAsAnbar.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' This is a duplicate entry point for the same request dialog as the handler above.
    ''' </summary>
    Private Sub درخواستکالاازانبارToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles درخواستکالاازانبارToolStripMenuItem1.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_DarkhastAsAnbar.ShowDialog()

        End If
    End Sub

    Private Sub Form_main_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

    End Sub

    ''' <summary>
    ''' One list form serves both the warehouse and asset lists; the caller chooses the data set
    ''' through namedatabase.
    ''' </summary>
    Private Sub لیستانبارکردانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles لیستانبارکردانیToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' namedatabase must be set before ShowDialog, because the same form is reused by the
            ' asset-list handler with "anbargardania". If the form reads the value after it opens,
            ' it would see whichever value was set last.
            Form_anbargardani.namedatabase = "anbargardanik"
            ' The long run of leading spaces is part of the caption text and is kept as written.
            Form_anbargardani.Text = "                                                                                 لیست انبار گردانی"
            Form_anbargardani.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' This is the asset-list counterpart of the handler above, showing the same form with a
    ''' different data set.
    ''' </summary>
    Private Sub لیستاموالگردانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles لیستاموالگردانیToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Because the caption is also overwritten each time, the shared form never keeps a
            ' title from the other list.
            Form_anbargardani.namedatabase = "anbargardania"
            Form_anbargardani.Text = "                                                                                 لیست اموال گردانی"

            Form_anbargardani.ShowDialog()

        End If
    End Sub

    Private Sub ثبتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_SabtRisidDarSanad.ShowDialog()

        End If
    End Sub

    Private Sub گزارشدرخواستToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشدرخواستToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_moro_anbarAmval1.ShowDialog()

        End If
    End Sub

    Private Sub تفییروتحولاموالToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تفییروتحولاموالToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Form_Tahavol.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' This is the fourth handler with the single-warehouse shortcut, following the same query and
    ''' row-count rule as the receipt handlers.
    ''' </summary>
    Private Sub صToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles صToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim dt_anbar_mali As New DataTable
            ' The same TextBox5 filter and quote doubling are used as in the other lookups, so for
            ' a given year all four handlers see the same rows.
            dt_anbar_mali = objDbfunctions.FunQry("SELECT code,name  FROM anbar where  salmali='" & Replace(TextBox5.Text, "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt_anbar_mali.Rows.Count = 1 Then
                ' The cast to System.Windows.Forms.TextBox throws InvalidCastException if TextBox7
                ' or TextBox8 on that form is not a TextBox or a subclass of one.
                CType(Form_SoratjalaseTahvil.TextBox7, System.Windows.Forms.TextBox).Text = Trim(dt_anbar_mali.Rows(0).Item(0).ToString)
                CType(Form_SoratjalaseTahvil.TextBox8, System.Windows.Forms.TextBox).Text = Trim(dt_anbar_mali.Rows(0).Item(1).ToString)




                Form_SoratjalaseTahvil.ShowDialog()
            Else
                ' The value 10 identifies this caller when zero or several warehouses match.
                Form_entakhab_anbar_a1.form = 10
                Form_entakhab_anbar_a1.ShowDialog()

            End If

        End If
    End Sub
End Class
