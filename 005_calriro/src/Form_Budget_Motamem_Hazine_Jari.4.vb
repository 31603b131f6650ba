' Toolbar and menu handlers for a budget form, all keyed by the fields code_a, code_sh, code_b,
' code_da and code_dy plus Val(set_data.id_salmali). The edit button reopens a registered record,
' but only after checking budje_date and the FrmFlagShow lock table. It then records a lock row in
' FrmFlag and enables ToolStripButton3. The delete routine runs only once ToolStripButton3 is
' enabled, and it copies the *_p columns back for the code_k chosen in ComboBoxEx1. The print
' button writes the filtered rows to a new Excel workbook, and the menu items open other dialogs.
Option Compare Text
Imports Janus.Windows.GridEX
Imports System.IO
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Globalization
Imports System.Threading

Partial Public Class Form_Budget_Motamem_Hazine_Jari
    Inherits System.Windows.Forms.Form

#Region "EDITE  BUTTON"
    ''' <summary>
    ''' Returns silently when ToolStripButton1 is disabled, so calling it directly still follows the
    ''' button state. Two checks can stop the edit: a budje_date row with sabt_motamem='1', or,
    ''' while flag is True, a lock held by another user. A confirmation prompt comes next. Only
    ''' after all of these does the record get reopened and locked for the current user.
    ''' </summary>
    Private Sub edite()
        If ToolStripButton1.Enabled = False Then

            Exit Sub
        End If

        Dim dt As New DataTable
        ' Val turns a non-numeric or empty id_salmali into 0, so such a value matches only
        ' salmali=0 rows.
        dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", DataType.DataTable)

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "متمم بودجه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        If flag = True Then 'قبلازاینکه کاربری ویرایش کنه چک میشود که آیا فرم قفل شده است یانه
            ' CodeKarbar <> set_data.code leaves out the current user's own lock rows, so only
            ' another user's open copy (code '0') blocks the edit; the message names that user
            ' from NameKarbar.
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
        End If

        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim cmd As New SqlCommand
        cmd.Connection = setcon()
        ' Clears sabt_hazinejari_motamem by setting it to 0. Concatenating each code with "" turns
        ' a Nothing field into an empty string before it is passed to AddWithValue.
        cmd.CommandText = " update budje_date set sabt_hazinejari_motamem=@sabt_hazinejari_motamem " & " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali "
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@sabt_hazinejari_motamem", 0)
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.ExecuteNonQuery()
        sabt_form = False

        ' Puts the form in editing state: Save and ToolStripButton3 become usable, the edit button
        ' and printing are switched off, and TextBoxX20 is locked.
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True


        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False


        ' Records the current user, this form's name, code '0', the year and the five codes, which
        ' are the same fields the lock check above filters on.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values(" & _
                 "'" & set_data.code & "'," & _
                               "'" & Me.Name.Trim & "'," & _
                               "'" & "0" & "'," & _
                               "'" & set_data.id_salmali & "'," & _
                                "'" & code_a & "'," & _
                                "'" & code_sh & "'," & _
                                 "'" & code_b & "','" & code_da & "','" & code_dy & "')", DataType.DataTable)
    End Sub
#End Region
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        edite()
    End Sub
#Region "DELETE BUTTON"
    ''' <summary>
    ''' Usable only after edite has enabled ToolStripButton3. After confirmation it overwrites
    ''' tadad_motamem and mab_motamem with their _p counterparts for the current keys.
    ''' </summary>
    Private Sub delete()
        If ToolStripButton3.Enabled = False Then

            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق بارگذاری شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim where1 As String
        where1 = ""
        ' SelectedIndex 0 gives code_k='1'; any other index, including -1 when nothing is
        ' selected, gives code_k='2'. The fragment ends in "and" so the key conditions must follow
        ' it.
        If ComboBoxEx1.SelectedIndex = 0 Then
            where1 = " code_k='1' and  "

        Else
            where1 = " code_k='2' and  "

        End If

        objDbfunctions.FunQry("  update   budje_pishnahadi_hazinejari set tadad_motamem=tadad_motamem_p,mab_motamem=mab_motamem_p where  " & where1 & " code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", DataType.DataTable)
        ' The grid is reloaded first and the totals are recomputed after it, so the totals reflect
        ' the updated rows.
        dg_show()
        set_jammablag()
    End Sub
#End Region
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        delete()
    End Sub


    ''' <summary>
    ''' Changing the selection re-filters by code_k, so the grid and the totals are rebuilt
    ''' together.
    ''' </summary>
    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEx1.SelectedIndexChanged
        dg_show()
        set_jammablag()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' The dialog opens only while the matching main-form menu item is enabled. Any error
            ' from EndEdit is ignored so the grid still refreshes, and all other errors are
            ' swallowed.
            If Form_Main_mali_a1.تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = True Then
                Form_tarif_hasab.ShowDialog()
                Try
                    DataGridView1.EndEdit()
                Catch ex As Exception

                End Try

                Call dg_show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        Try
            ' The handler exits only when both DastrasiKarbaranJadid and the budje_mt_d column are
            ' False. Disposing the default instance after ShowDialog means the next click gets a
            ' new form.
            If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0).Item("budje_mt_d") = False Then
                Exit Sub
            End If
            Form_Budget_Motamem_Daramad.ShowDialog()
            Form_Budget_Motamem_Daramad.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click
        Try
            If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0).Item("budje_mt_h_o") = False Then
                Exit Sub
            End If
            ' noe_form is set before ShowDialog so the dialog sees it while loading.
            Form_Budget_Pishnahadi_Hazine_Omrani1.noe_form = "Budget_Motamem"
            Form_Budget_Pishnahadi_Hazine_Omrani1.ShowDialog()
            Form_Budget_Pishnahadi_Hazine_Omrani1.Dispose()

        Catch ex As Exception

        End Try
    End Sub



    Private Sub ثبتبودجهپیشنهادیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتبودجهپیشنهادیToolStripMenuItem.Click


        Form_Budget_Mosavab1.noe_form = "Budget_Motamem"
        Form_Budget_Mosavab1.ShowDialog()
        Form_Budget_Mosavab1.Dispose()

    End Sub



    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help page path joins set_data.buffer, Helpe_Name and a fixed file. A missing
            ' file or failed launch is ignored.
            System.Diagnostics.Process.Start(set_data.buffer + "" + Form_Main_mali_a1.Helpe_Name + "help_Dehyari_files\Page2907.htm")
        Catch ex As Exception

        End Try
    End Sub




    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Dim sqltxt As String
        ' Rows are restricted to code_g=CodeGHazine and to the code_k that matches the combo box,
        ' using the same 0→'1', otherwise→'2' rule as delete.
        If (ComboBoxEx1.SelectedIndex = 0) Then
            sqltxt = " and (code_g='" & CodeGHazine & "'  and code_k='1' ) "

        Else

            sqltxt = " and (code_g='" & CodeGHazine & "'  and code_k='2' ) "

        End If

        Dim str As String = "select code_h,name_t2,'0' as mab,mab_motamem from budje_pishnahadi_hazinejari_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & "" & sqltxt & "   order by code_h"
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(str, DataType.DataTable)
        ' With no rows, the method stops before Excel is started or the culture is changed.
        If dt.Rows.Count < 1 Then Exit Sub
        Dim oldCI As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' The thread culture is en-US during the Excel work and is restored after the workbook is
        ' saved or discarded.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim exApp As New Microsoft.Office.Interop.Excel.Application
        Dim exBook As Microsoft.Office.Interop.Excel.Workbook
        Dim exSheet As Object
        exApp.UserControl = True
        exApp.Workbooks.Add()
        exSheet = exApp.Sheets(1)


        ' Row 1 holds fixed field names and row 2 holds captions that include sal, so data starts
        ' at row 3.
        exSheet.cells(1, 1) = "BgtCode_Level3"
        exSheet.cells(1, 2) = "BgtTitle_Level3"
        exSheet.cells(1, 3) = "MosavabeSale"
        exSheet.cells(1, 4) = "Eslahie"
        exSheet.cells(2, 1) = "کد جزء"
        exSheet.cells(2, 2) = "عنوان جزء"
        exSheet.cells(2, 3) = "مصوب " & sal.ToString
        exSheet.cells(2, 4) = "اصلاحیه پیشنهادی " & sal.ToString
        With dt

            ' Worksheet row x reads data row x-3. Columns 0–1 are copied as they are; later
            ' columns pass through Val(ToString), so the literal '0' becomes 0, "1500" becomes
            ' 1500, and a null value becomes 0.
            For x As Integer = 3 To .Rows.Count + 2
                For S As Integer = 0 To .Columns.Count - 1
                    If S < 2 Then
                        exSheet.cells(x, S + 1) = .Rows(x - 3).Item(S)
                    Else
                        exSheet.cells(x, S + 1) = Val(.Rows(x - 3).Item(S).ToString)


                    End If
                Next
            Next
        End With
        exSheet = Nothing

        ' SelectedPath is cleared before the folder dialog opens. On OK the workbook is saved as
        ' .xlsx with a name built from name_shercat (with a prefix removed), NoeShahr and sal. On
        ' cancel it is closed unsaved, and Excel is quit on both paths.
        Me.FolderBrowserDialog1.SelectedPath = ""
        If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            exBook = exApp.ActiveWorkbook
            exBook.SaveAs(Path.Combine(FolderBrowserDialog1.SelectedPath, set_data.name_shercat.Replace("دهیاری ", "") & " - بودجه مصوب درآمد " & NoeShahr & " سال " & sal.ToString & ".xlsx"))
            exApp.ActiveWorkbook.Close(False)
            exApp.Quit()
            exApp = Nothing
            ' Dropping the reference and forcing a collection lets the COM wrapper for Excel be
            ' released.
            GC.Collect()
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            exApp.ActiveWorkbook.Close(False)
            exApp.Quit()
            exApp = Nothing
        End If
        Thread.CurrentThread.CurrentCulture = oldCI
    End Sub



    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        Form_Tanzimat1.ShowDialog()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Exports whatever DataGridView1 currently shows, so it follows the last dg_show filter.
        ClsFunction.ExportToExcelKoli(DataGridView1, "")
    End Sub
End Class
