' Works the approved current-expense budget screen for the unit picked by code_a, code_sh, code_b,
' code_da, code_dy and fiscal year id_salmali. It can reopen a registered approval, copy proposed
' figures into the approved columns, export rows to Excel, and start an Excel import. Every query
' filters on those shared codes, and ComboBoxEx1 selects code_k 1 or 2 for the copy and the
' export. Reopening through edite clears sabt_hazinejari_mosavab, switches the toolbar so saving,
' copying and import become available, and records this user in FrmFlag. The import button does
' nothing while sabt_form is True, and Option Compare Text makes string comparisons in this file
' ignore case.
Option Compare Text
Imports calriro.modPublic
Imports calriro.ClsFunction
Imports System.Data.SqlClient
Imports System.Globalization
Imports Microsoft.Office
Imports System.Threading
Imports excel = Microsoft.Office.Interop.Excel

Partial Public Class Form_Budget_Mosavab_Hazine_Jari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Budget year used in the export column headings and in the saved file name.
    ''' </summary>
    Dim sal As Integer
    ''' <summary>
    ''' Set False by edite; while True, ToolStripButton5_Click returns at once.
    ''' </summary>
    Dim sabt_form As Boolean
    ''' <summary>
    ''' When True, edite first checks that no other user holds the form for this unit and year.
    ''' </summary>
    Dim flag As Boolean

    ''' <summary>
    ''' Declared WithEvents because the Handles clauses below need it.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

#Region "function"
    Private Sub edite()
        Dim dt As New DataTable
        ' Does nothing while ToolStripButton1 is disabled, so the toolbar state alone decides
        ' whether reopening is allowed.
        If ToolStripButton1.Enabled = False Then
            Exit Sub
        End If
        ' A budje_date row with sabt_mosavab='1' for this unit and year means the approved budget
        ' is registered, and that blocks reopening.
        dt = objDbfunctions.FunQry(" select  date_pishnahadi from budje_date where sabt_mosavab='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" _
                              & " and code_b='" & code_b & "'" _
                              & " and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) _
            & "", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Looks for a FrmFlagShow row with code '0' for this form and unit whose CodeKarbar
        ' differs from code; the first match's NameKarbar appears in the error.
        If flag = True Then
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code & " and code ='0' and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'" _
                              & " and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error,
                                    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        If (Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No) Then
            Exit Sub
        End If


        Dim sqlcmd As New SqlCommand
        sqlcmd.Connection = setcon()
        ' The unit codes go in as parameters, but the year is concatenated as Val(id_salmali), so
        ' a non-numeric id_salmali becomes 0 and matches only year 0.
        sqlcmd.CommandText = " update budje_date set sabt_hazinejari_mosavab=@sabt_hazinejari_mosavab " _
                                          & " where code_a=@code_a  and code_sh=@code_sh" _
                                          & " and code_b=@code_b" _
                                         & " and code_da=@code_da and code_dy=@code_dy and salmali=" & Val(id_salmali) _
                                         & " "
        sqlcmd.CommandType = CommandType.Text
        sqlcmd.Parameters.AddWithValue("@sabt_hazinejari_mosavab", 0)
        sqlcmd.Parameters.AddWithValue("@code_a", code_a)
        sqlcmd.Parameters.AddWithValue("@code_sh", code_sh)
        sqlcmd.Parameters.AddWithValue("@code_b", code_b)
        sqlcmd.Parameters.AddWithValue("@code_da", code_da)
        sqlcmd.Parameters.AddWithValue("@code_dy", code_dy)
        sqlcmd.ExecuteNonQuery()
        ' Switches the toolbar to editing mode: save, copy and import are enabled, while reopen,
        ' print and TextBoxX20 are disabled.
        sabt_form = False
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False
        ToolStripButton5.Enabled = True
        ' Records this user as holding the form for this unit and year with code '0', using the
        ' same columns the check above filters on.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (" _
                      & "  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy" _
                      & ")" _
                        & "values('" & code & "','" & Me.Name.Trim & "','0','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", DataType.DataTable)
    End Sub
    Private Sub delete()
        If ToolStripButton3.Enabled = False Then
            Exit Sub
        End If
        If (Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق بارگذاری شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No) Then
            Exit Sub
        End If


        Dim shart As String = ""

        ' Index 0 gives code_k '1'; every other index, including -1 when nothing is selected,
        ' gives '2'.
        If ComboBoxEx1.SelectedIndex = 0 Then
            shart = " code_k='1' and  "
        Else
            shart = " code_k='2' and  "
        End If
        ' Overwrites the approved, motamem and motamem_p count and amount pairs with the proposed
        ' values for matching rows; the trailing "and" in shart joins onto the unit filter.
        objDbfunctions.FunQry("  update   budje_pishnahadi_hazinejari set  tadad_mosavab=tadad_pishnadi, mab_mosavab=mab_pishnadi,tadad_motamem=tadad_pishnadi,mab_motamem=mab_pishnadi,tadad_motamem_p=tadad_pishnadi,mab_motamem_p=mab_pishnadi where " _
        & shart _
            & " code_a='" & code_a & "'  and code_sh='" & code_sh & "'" _
                                          & " and code_b='" & code_b & "'" _
                                                 & " and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) _
                                                        & " ", DataType.DataTable)
        ' Runs the same refresh pair that the ComboBoxEx1 handler calls after a filter change.
        dg_show()
        set_jammablag()
    End Sub

#End Region


    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        edite()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        delete()

    End Sub

    Private Sub ComboBoxEx1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEx1.SelectedIndexChanged
        dg_show()
        set_jammablag()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' Opens Form_tarif_hasab only while the matching main-menu item is enabled; any
            ' exception in this handler is ignored.
            If Form_Main_mali_a1.تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = True Then

                Form_tarif_hasab.ShowDialog()
                Try
                    ' Commits a pending cell edit before dg_show runs again; a failure here is
                    ' ignored so the reload still happens.
                    DataGridView1.EndEdit()
                Catch ex As Exception

                End Try

                dg_show()
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        Try
            ' Exits only when both checks deny access, so either one is enough. Because And
            ' evaluates both sides, the dtab lookup runs every time, and an exception there is
            ' swallowed, leaving the dialog unopened.
            If (Not DastrasiKarbaranJadid) And (set_data.dtab.Rows(0)("budje_ms_d") = False) Then
                Exit Sub
            End If
            ' Disposing the default instance makes the next reference create a fresh form.
            Form_Budget_Mosavab_Daramad1.ShowDialog()
            Form_Budget_Mosavab_Daramad1.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click
        Try
            If (Not DastrasiKarbaranJadid) And (set_data.dtab.Rows(0)("budje_ms_h_o") = False) Then
                Exit Sub
            End If
            ' noe_form must be set before ShowDialog so the shared form opens in approved-budget
            ' mode.
            Form_Budget_Pishnahadi_Hazine_Omrani1.noe_form = "Budget_Mosavab"
            Form_Budget_Pishnahadi_Hazine_Omrani1.ShowDialog()
            Form_Budget_Pishnahadi_Hazine_Omrani1.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Try, unlike the two above, so errors from the dialog propagate.
    ''' </summary>
    Private Sub ثبتبودجهپیشنهادیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ثبتبودجهپیشنهادیToolStripMenuItem.Click
        Form_Budget_Mosavab1.noe_form = "Budget_Mosavab"
        Form_Budget_Mosavab1.ShowDialog()
        Form_Budget_Mosavab1.Dispose()
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help page path is buffer followed by Helpe_Name; a failure to launch it is
            ' ignored.
            Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page3309.htm")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PrintToolStripButton_Click(sender As Object, e As EventArgs) Handles PrintToolStripButton.Click
        Dim Str0 As String
        Dim dt As New DataTable
        Dim shart As String
        ' Same code_k choice as delete, with an extra restriction to code_g = CodeGHazine.
        If ComboBoxEx1.SelectedIndex = 0 Then
            shart = " and (code_g= '" & CodeGHazine & "' and code_k='1' ) "
        Else
            shart = " and (code_g='" & CodeGHazine & "'  and code_k='2' ) "
        End If


        ' The two literal '0' columns fill the previous-year export columns, so those always
        ' export as zero.
        Str0 = "select code_h,name_t2,'0' as mab_g_salmagabl,'0' as mab_mosavab_salgabl,mab_pishnadi,mab_mosavab from budje_pishnahadi_hazinejari_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "'" _
& " and code_b='" & code_b & "'" _
& " and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & shart _
    & "   order by code_h"

        dt = New DataTable
        dt = objDbfunctions.FunQry(Str0, DataType.DataTable)
        ' With no matching rows, Excel is never started.
        If dt.Rows.Count < 1 Then
            Exit Sub
        End If
        ' Excel runs under en-US while the sheet is built; the Finally block restores the old
        ' culture on every path.
        Dim oldCI As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim ExcelApp As New excel.ApplicationClass
        Try
        ExcelApp.UserControl = True
        ExcelApp.Workbooks.Add()
        Dim WorkSheet = ExcelApp.Sheets.Item(1)
        Dim j As Integer
        Dim i As Integer
        ' Row 1 holds fixed field codes, row 2 holds readable headings, and data starts at row 3.
        WorkSheet.cells(1, 1) = "BgtCode_Level3"
        WorkSheet.cells(1, 2) = "BgtTitle_Level3"
        WorkSheet.cells(1, 3) = "AmalkardeSale_2"
        WorkSheet.cells(1, 4) = "MosavabeSale_1"
        WorkSheet.cells(1, 5) = "PishbiniSale"
        WorkSheet.cells(1, 6) = "MosavabeSale"
        WorkSheet.cells(2, 1) = "کد جزء"
        WorkSheet.cells(2, 2) = "عنوان جزء"
        ' With sal = 1403, columns 3 to 6 are labelled 1401, 1402, 1402 and 1403.
        WorkSheet.cells(2, 3) = "وصولی قطعی " & (sal - 2).ToString
        WorkSheet.cells(2, 4) = "مصوب " & (sal - 1).ToString
        WorkSheet.cells(2, 5) = "پیشنهاد " & (sal - 1).ToString
        WorkSheet.cells(2, 6) = "مصوب " & (sal).ToString
        ' Sheet row i takes table row i - 3, and column j + 1 takes field j, so the first record
        ' lands on row 3.
        For i = 3 To dt.Rows.Count + 2
            For j = 0 To dt.Columns.Count - 1
                If j < 2 Then
                    WorkSheet.cells(i, (j + 1)) = dt.Rows(i - 3).Item(j)
                Else
                    ' Fields from the third onward go through Val, so "12abc" writes 12 and an
                    ' empty value writes 0.
                    WorkSheet.cells(i, (j + 1)) = Val(dt.Rows(i - 3).Item(j).ToString)
                End If

            Next j

        Next i
        WorkSheet = Nothing
        FolderBrowserDialog1.SelectedPath = ""

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The file name combines set_data.name_shercat with a fixed prefix removed, NoeShahr,
            ' and sal, saved as .xlsx in the chosen folder.
            ExcelApp.ActiveWorkbook.SaveAs(FolderBrowserDialog1.SelectedPath & "\" & set_data.name_shercat.Replace("دهیاری ", "") & " - بودجه مصوب هزینه جاری " & NoeShahr & " سال " & sal.ToString & ".xlsx")
            ExcelApp.ActiveWorkbook.Close(False)
            ExcelApp.Quit()
            ExcelApp = Nothing
            GC.Collect()
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            ' On cancel, the workbook is closed unsaved and Excel quits without a message.
            ExcelApp.ActiveWorkbook.Close(False)
            ExcelApp.Quit()
            ExcelApp = Nothing
        End If
        Finally
            ' ExcelApp is still set only if an exception came before either branch cleared it;
            ' alerts are then suppressed so Quit doesn't wait on a save prompt.
            If ExcelApp IsNot Nothing Then
                ExcelApp.DisplayAlerts = False
                ExcelApp.Quit()
            End If
            Thread.CurrentThread.CurrentCulture = oldCI
        End Try

    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' Import is refused while the form counts as registered.
        If sabt_form = True Then
            Exit Sub
        End If
        Try
            ' The filename is cleared so the dialog opens without the previous selection; an error
            ' here is ignored.
            OpenFileDialog1.FileName = ""
        Catch ex As Exception

        End Try
        With Me.OpenFileDialog1
            ' Lists .xls and .xlsx files only.
            .Filter = "Microsoft Excel(*.xls,*.xlsx)| *.xls;*.xlsx; "
            .FilterIndex = 1
        End With
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Dim fileinf = New System.IO.FileInfo(OpenFileDialog1.FileName)
            ' The chosen path stays in OpenFileDialog1.FileName, and SplashScreen1 is then shown
            ' modally with noe set to 13.
            SplashScreen1.noe = 13
            SplashScreen1.ShowDialog()
        End If


    End Sub


End Class
