' Runs this form's toolbar and menu actions: reverting a recorded entry, reloading amounts from
' their _p columns, opening related dialogs, and exporting data to Excel. Every query filters on
' the same set_data keys (code_a, code_sh, code_b, code_da, code_dy, salmali), so all actions work
' on one record scope. edite clears the budje_date flag and writes an FrmFlag row. delete copies
' the _p columns into the live columns and then calls dg_show and set_jammablag. The Enabled state
' of the toolbar buttons decides which of these two actions may run next.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading

Partial Public Class Form_Budget_Motamem_Daramad
    Inherits System.Windows.Forms.Form

    Private Sub edite()

        ' The button's Enabled state acts as a guard, so a call made while the button is disabled
        ' does nothing.
        If ToolStripButton1.Enabled = False Then Exit Sub
        Dim dts As New DataTable
        ' Any budje_date row in scope with sabt_motamem='1' stops the method with an error message
        ' before anything is changed.
        dts = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        If dts.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "متمم بودجه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' When flag is True, FrmFlagShow is searched for a row for this form and scope with code
        ' '0' and a CodeKarbar other than set_data.code. The first match's NameKarbar is shown and
        ' the method exits.
        If flag = True Then
            dts = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " & Trim(dts.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        End If
        ' Only a Yes answer continues; No leaves the database untouched.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        Dim dtv As New SqlCommand
        dtv.Connection = ClsFunction.setcon()
        ' Resets sabt_daramad_motamem to 0 on every budje_date row in scope. If(x, "") passes an
        ' empty string for a code that is Nothing, so each parameter still has a value.
        dtv.CommandText = (" update budje_date set sabt_daramad_motamem=@sabt_daramad_motamem  where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali ")
        dtv.CommandType = CommandType.Text

        dtv.Parameters.AddWithValue("@sabt_daramad_motamem", 0)
        dtv.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        dtv.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        dtv.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        dtv.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        dtv.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        dtv.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        ' ExecuteNonQuery needs an open connection, so this relies on ClsFunction.setcon returning
        ' one.
        dtv.ExecuteNonQuery()
        ' After the reset, save and ToolStripButton3 are enabled while revert, print and
        ' TextBoxX20 are disabled. A second edite call therefore exits at its first check.
        sabt_form = False
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False

        ' Records this user in FrmFlag with the same form name, code '0' and scope values that the
        ' check above looks for from other users.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & "','0','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)


    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        edite()
    End Sub
    Private Sub delete()

        ' Same Enabled guard as edite; this button becomes usable only once edite has enabled it.
        If ToolStripButton3.Enabled = False Then Exit Sub


        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق بارگذاری شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub

        ' Overwrites mab_boje_motamem and sahm_jarie_motamem with their _p columns on every
        ' budje_pishnahadi_daramad row in scope. dg_show and set_jammablag then run so the form
        ' shows the copied values.
        objDbfunctions.FunQry(" update     budje_pishnahadi_daramad  set mab_boje_motamem=mab_boje_motamem_p,sahm_jarie_motamem=sahm_jarie_motamem_p where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        dg_show()
        set_jammablag()

    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        delete()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try

            ' The dialog opens only when the matching main-menu item is enabled. On return, any
            ' pending grid edit is committed and the grid reloaded, and all errors are ignored.
            If Form_Main_mali_a1.تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = True Then

                Form_tarif_hasab.ShowDialog()
                Try
                    DataGridView1.EndEdit()


                Catch ex As Exception

                End Try
                dg_show()

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        Try
            ' Exits only when DastrasiKarbaranJadid is False and the budje_mt_h_d column of the
            ' first dtab row is False. An exception, such as an empty dtab, is swallowed by the
            ' Catch.
            If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0)("budje_mt_h_d") = False Then Exit Sub


            ' Picks the form variant by salmali and NoeMali. For example, salmali 1400 with
            ' NoeMali 1 opens the 99 variant, while 1400 with NoeMali 3 opens the other one.
            ' Disposing the default instance after it closes makes the next use create a fresh
            ' one.
            If (set_data.salmali >= 1399 And set_narmafzar.NoeMali = 1) Or (set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3) Then
                Form_Budget_Motamem_Hazine_Jari99.ShowDialog()
                Form_Budget_Motamem_Hazine_Jari99.Dispose()
            Else
                Form_Budget_Motamem_Hazine_Jari.ShowDialog()
                Form_Budget_Motamem_Hazine_Jari.Dispose()
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click

        Try
            If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0)("budje_mt_h_o") = False Then Exit Sub

            ' Same access pattern and year/NoeMali rule as the previous handler. noe_form is set
            ' before ShowDialog, so the value is already in place while the dialog runs.
            If (set_data.salmali >= 1399 And set_narmafzar.NoeMali = 1) Or (set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3) Then
                Form_Budget_Pishnahadi_Hazine_Omrani99.noe_form = "Budget_Motamem"
                Form_Budget_Pishnahadi_Hazine_Omrani99.ShowDialog()
                Form_Budget_Pishnahadi_Hazine_Omrani99.Dispose()
            Else
                Form_Budget_Pishnahadi_Hazine_Omrani1.noe_form = "Budget_Motamem"
                Form_Budget_Pishnahadi_Hazine_Omrani1.ShowDialog()
                Form_Budget_Pishnahadi_Hazine_Omrani1.Dispose()
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub ثبتبودجهپیشنهادیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتبودجهپیشنهادیToolStripMenuItem.Click

        ' Unlike the two handlers above, this one has no access check and no Try/Catch.
        Form_Budget_Mosavab1.noe_form = "Budget_Motamem"
        Form_Budget_Mosavab1.ShowDialog()
        Form_Budget_Mosavab1.Dispose()
    End Sub



    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try


            ' The help path is built by concatenating set_data.buffer and Helpe_Name, and any
            ' failure to launch it is ignored.
            Process.Start(set_data.buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page2907.htm")

        Catch ex As Exception

        End Try


    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        ' Defines the export columns. '0' as mab fills the third column with zero for every row,
        ' and mab_boje_motamem fills the fourth.
        Dim sql As String = "select code_h_t2,name_t2,'0' as mab,mab_boje_motamem  from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "     order by code_h_t2"
        Dim dts As New DataTable
        dts = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        ' An empty result exits before Excel is started.
        If dts.Rows.Count < 1 Then
            Exit Sub
        End If
        ' The thread culture is switched to en-US while Excel is driven through interop, then
        ' restored at the end of the method.
        Dim oldCI As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim oexcel As New Microsoft.Office.Interop.Excel.Application

        With oexcel
            .UserControl = True
            .Workbooks.Add()

            'on page 1
            'add headers
            With .Sheets(1)

                ' Row 1 holds fixed column keys and row 2 holds the headings that include sal, so
                ' data starts at row 3.
                .cells(1, 1) = "BgtCode_Level3"

                .cells(1, 2) = "BgtTitle_Level3"

                .cells(1, 3) = "MosavabeSale"

                .cells(1, 4) = "Eslahie"

                .cells(2, 1) = "کد جزء"
                .cells(2, 2) = "عنوان جزء"
                .cells(2, 3) = "مصوب " & sal.ToString
                .cells(2, 4) = "اصلاحیه پیشنهادی " & sal.ToString

                ' Sheet row i takes data row i-3, so 5 result rows fill sheet rows 3 to 7. Columns
                ' 0 and 1 are copied as they are, and later columns go through Val, which turns
                ' the text "12.5" into the number 12.5.
                For i As Integer = 3 To dts.Rows.Count + 2 Step 1
                    For j As Integer = 0 To dts.Columns.Count - 1 Step 1

                        If j < 2 Then
                            .cells(i, j + 1) = dts.Rows(i - 3).Item(j)
                        Else

                            .cells(i, j + 1) = Val(dts.Rows(i - 3).Item(j).ToString())
                        End If
                    Next
                Next
            End With

        End With

        FolderBrowserDialog1.SelectedPath = ""
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            ' The file name is built from the chosen folder with any trailing backslash trimmed,
            ' then name_shercat with a prefix removed, NoeShahr and sal, saved as .xlsx.
            oexcel.ActiveWorkbook.SaveAs(FolderBrowserDialog1.SelectedPath.TrimEnd("\"c) & "\" & set_data.name_shercat.Replace("دهیاری ", "") & " - بودجه مصوب درآمد " & NoeShahr & " سال " & sal.ToString & ".xlsx", , , , , , Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange)

            oexcel.ActiveWorkbook.Close(False)
            oexcel.Quit()
            oexcel = Nothing

            GC.Collect()
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            ' On cancel, the workbook is closed without saving and Excel quits.
            oexcel.ActiveWorkbook.Close(False)
            oexcel.Quit()
            oexcel = Nothing

        End If
        Thread.CurrentThread.CurrentCulture = oldCI
    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        Form_Tanzimat1.ShowDialog()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Exports DataGridView1 as currently displayed, separately from the query-based export
        ' above.
        ClsFunction.ExportToExcelKoli(DataGridView1, "")
    End Sub
End Class
