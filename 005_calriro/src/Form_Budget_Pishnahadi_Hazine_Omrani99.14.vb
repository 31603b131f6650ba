' Exports budget figures to a new Excel workbook and wires a few toolbar buttons to dialogs. The
' print button picks one of two export routines by noe_form. Both routines load the level-3
' accounts under code_g 7 and code_k 3, sum one amount column per account from
' budje_pishnahadi_hazineomrani_manabetamin, build an in-memory table, and then write two header
' rows plus one sheet row per account. Both read the fiscal year from sal_mali for the column
' captions and depend on form fields such as id_salmali, code_a, code_da, noe_filde and
' name_shercat. Option Compare Text makes the noe_form string tests case-insensitive.
Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the six-column proposal sheet: account code, title, three amount columns that stay 0
    ''' in this code, and the summed amount in the last column.
    ''' </summary>
    Private Sub ExportPishnahadiToExcel()
        Dim dtrw, dtsar, dtjoz, dt_mo As DataTable


        Dim mn_form As Integer

        Dim dt_parent As New DataTable
        ' Selects the accounts to export, ordered by code_g, code_k, code_m and code_t so that
        ' sheet rows follow the account hierarchy; column 0 (code_h) and column 1 (name_t) become
        ' the code and title.
        dt_parent = objDbfunctions.FunQry("select code_h,name_t,code_g,code_k,code_m,code_t from tafsili_hasab where  salmali=" & Trim(id_salmali) & "   and (code_g=7 and code_k=3 ) and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
        If dt_parent.Rows.Count >= 0 Then
            Dim dt As New DataTable
            dtrw = New DataTable
            dtsar = New DataTable
            dtjoz = New DataTable
            dt_mo = New DataTable
            dtsar = objDbfunctions.FunQry(" select payan from sal_mali where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dtsar.Rows.Count > 0 Then
                ' The year is taken from the first four characters of payan, so a value starting
                ' with 1399 gives mn_form 1399; if no sal_mali row matches, mn_form stays 0.
                mn_form = Val(Mid(dtsar.Rows.Item(0).Item(0).ToString, 1, 4))
            End If
            dt.Columns.Add("A1", GetType(String))
            dt.Columns.Add("A2", GetType(String))
            dt.Columns.Add("A3", GetType(String))
            dt.Columns.Add("A4", GetType(String))
            dt.Columns.Add("A5", GetType(String))
            dt.Columns.Add("A6", GetType(String))

            Dim cl1 As Integer = 0
            Dim cl2 As Integer = 0

            Dim cl3 As Integer = 0
            Dim cl4 As Long = 0


            Dim FldMosavebe As String
            FldMosavebe = "ms_etabar_pishnahadi"
            ' Chooses which amount column is summed; the print button only calls this method when
            ' noe_form is not Budget_Motamem_p, so here it resolves to ms_etabar_pishnahadi.
            If noe_form = "Budget_Motamem_p" Then FldMosavebe = "p_mt_etabar_pishnahadi"
            For i = 0 To dt_parent.Rows.Count - 1

                ' Runs one SUM query per account, matched on all four code levels. noe_filde is
                ' put in front of manbae_tamin, so it decides which source column must be
                ' non-empty.
                dtrw = objDbfunctions.FunQry("select sum(" & FldMosavebe & ") from budje_pishnahadi_hazineomrani_manabetamin  where " & noe_filde & "manbae_tamin <>'' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & Val(dt_parent.Rows.Item(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_parent.Rows.Item(i).Item("code_k").ToString) & "' and code_m='" & Val(dt_parent.Rows.Item(i).Item("code_m").ToString) & "'  and code_t='" & Val(dt_parent.Rows.Item(i).Item("code_t").ToString) & "'  ", ClsFunction.DataType.DataTable)

                If dtrw.Rows.Count > 0 Then
                    ' A SUM with no matching rows gives NULL, which Val turns into 0. cl4 is a
                    ' Long, so the Double from Val is rounded to a whole amount.
                    cl4 = Val(dtrw.Rows(0).Item(0).ToString)
                End If
                ' The values are stored as strings in the String columns and converted back to
                ' numbers when the sheet is written.
                dt.Rows.Add(Trim(dt_parent.Rows.Item(i).Item(0).ToString), Trim(dt_parent.Rows.Item(i).Item(1).ToString), cl1, cl2, cl3, cl4)
            Next

            ' Leaves before Excel is started if no accounts were found.
            If dt.Rows.Count < 1 Then Exit Sub

            Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            ' Switches the thread to en-US for the Excel automation calls; the previous culture is
            ' restored after saving or cancelling.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            Dim appl As New Microsoft.Office.Interop.Excel.ApplicationClass
            appl.UserControl = True
            Dim wbk As Microsoft.Office.Interop.Excel.Workbook
            appl.Workbooks.Add()
            ' The sheet is late-bound as Object, so the cells calls are resolved at run time.
            Dim sheet As Object = appl.Sheets(1)

            ' Row 1 holds fixed column keys and row 2 holds readable captions, so account data
            ' starts at sheet row 3.
            sheet.cells(1, 1) = "BgtCode_Level3"
            sheet.cells(1, 2) = "BgtTitle_Level3"
            sheet.cells(1, 3) = "AmalkardeSale_2"
            sheet.cells(1, 4) = "MosavabeSale_1"
            sheet.cells(1, 5) = "PishbiniSale"
            sheet.cells(1, 6) = "MosavabeSale"

            sheet.cells(2, 1) = "کد جزء"
            sheet.cells(2, 2) = "عنوان جزء"
            ' Captions are labelled with years relative to mn_form; for 1399 the columns read
            ' 1397, 1398, 1398 and 1399.
            sheet.cells(2, 3) = "وصولی قطعی " & (mn_form - 2).ToString
            sheet.cells(2, 4) = "مصوب " & (mn_form - 1).ToString
            sheet.cells(2, 5) = "پیشنهاد " & (mn_form - 1).ToString
            sheet.cells(2, 6) = "مصوب " & (mn_form).ToString

            ' Sheet row i shows table row i - 3. Three accounts fill sheet rows 3 to 5.
            For i = 3 To dt.Rows.Count + 2
                For ii = 0 To dt.Columns.Count - 1
                    If ii < 2 Then
                        sheet.cells(i, ii + 1) = dt.Rows(i - 3).Item(ii)
                    Else

                        ' Val turns the stored text back into a number, so Excel gets numeric
                        ' cells in the amount columns instead of text.
                        sheet.cells(i, ii + 1) = Val(dt.Rows(i - 3).Item(ii).ToString)

                    End If

                Next
            Next
            sheet = Nothing
            ' Clears the path so the folder dialog does not start from a folder chosen earlier.
            FolderBrowserDialog1.SelectedPath = ""
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                wbk = appl.ActiveWorkbook

                ' The file name is the selected folder, the company name with the given prefix
                ' word removed, a fixed title, NoeShahr, and the year from mn_form, with an .xlsx
                ' extension.
                appl.ActiveWorkbook.SaveAs(FolderBrowserDialog1.SelectedPath & "\" & name_shercat.Replace("دهیاری ", "") & " - " & "بودجه مصوب درآمد " + NoeShahr & " سال " + mn_form.ToString + ".xlsx")

                appl.ActiveWorkbook.Close(False)
                appl.Quit()
                appl = Nothing
                ' After the Excel reference is dropped, a forced collection lets the COM wrapper
                ' be released.
                GC.Collect()


                Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)


            Else
                ' On cancel, the workbook is closed without saving and Excel is shut down, so no
                ' file is written.
                appl.ActiveWorkbook.Close(False)
                appl.Quit()
                appl = Nothing

            End If
            System.Threading.Thread.CurrentThread.CurrentCulture = oldCI

        End If
    End Sub
    ''' <summary>
    ''' Builds the four-column amendment sheet. It follows the same steps as the proposal export but
    ''' writes only code, title, a column that stays 0, and the summed amount.
    ''' </summary>
    Private Sub ExportMotamemToExcel()
        Dim dtrw, dtsar, dtjoz, dt_mo As DataTable


        Dim mn_form As Integer

        Dim dt_parent As New DataTable
        dt_parent = objDbfunctions.FunQry("select code_h,name_t,code_g,code_k,code_m,code_t from tafsili_hasab where  salmali=" & Trim(id_salmali) & "   and (code_g=7 and code_k=3 ) and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
        If dt_parent.Rows.Count >= 0 Then
            Dim dt As New DataTable
            dtrw = New DataTable
            dtsar = New DataTable
            dtjoz = New DataTable
            dt_mo = New DataTable
            dtsar = objDbfunctions.FunQry(" select payan from sal_mali where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
            If dtsar.Rows.Count > 0 Then
                mn_form = Val(Mid(dtsar.Rows.Item(0).Item(0).ToString, 1, 4))
            End If
            dt.Columns.Add("A1", GetType(String))
            dt.Columns.Add("A2", GetType(String))
            dt.Columns.Add("A3", GetType(String))
            dt.Columns.Add("A4", GetType(String))

            Dim cl1 As Integer = 0
            Dim cl2 As Integer = 0

            Dim cl3 As Integer = 0
            Dim cl4 As Long = 0


            Dim FldMosavebe As String
            FldMosavebe = "ms_etabar_pishnahadi"
            ' This method is only called from the print button when noe_form is Budget_Motamem_p,
            ' so here the summed column resolves to p_mt_etabar_pishnahadi.
            If noe_form = "Budget_Motamem_p" Then FldMosavebe = "p_mt_etabar_pishnahadi"
            For i = 0 To dt_parent.Rows.Count - 1

                dtrw = objDbfunctions.FunQry("select sum(" & FldMosavebe & ") from budje_pishnahadi_hazineomrani_manabetamin  where " & noe_filde & "manbae_tamin <>'' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & Val(dt_parent.Rows.Item(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_parent.Rows.Item(i).Item("code_k").ToString) & "' and code_m='" & Val(dt_parent.Rows.Item(i).Item("code_m").ToString) & "'  and code_t='" & Val(dt_parent.Rows.Item(i).Item("code_t").ToString) & "'  ", ClsFunction.DataType.DataTable)

                If dtrw.Rows.Count > 0 Then
                    ' As in the proposal export, an empty sum becomes 0, and the total is held
                    ' in a Long.
                    cl4 = Val(dtrw.Rows(0).Item(0).ToString)
                End If
                ' Only cl3 (0) and cl4 are added, so sheet column 3 holds 0 and column 4 holds the
                ' account's sum.
                dt.Rows.Add(Trim(dt_parent.Rows.Item(i).Item(0).ToString), Trim(dt_parent.Rows.Item(i).Item(1).ToString), cl3, cl4)
            Next

            If dt.Rows.Count < 1 Then Exit Sub

            Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            Dim appl As New Microsoft.Office.Interop.Excel.ApplicationClass
            appl.UserControl = True
            Dim wbk As Microsoft.Office.Interop.Excel.Workbook
            appl.Workbooks.Add()
            Dim sheet As Object = appl.Sheets(1)


            sheet.cells(1, 1) = "BgtCode_Level3"
            sheet.cells(1, 2) = "BgtTitle_Level3"
            ' Column 3 is keyed MosavabeSale and column 4 Eslahie; the data loop below fills them
            ' from table columns A3 and A4.
            sheet.cells(1, 3) = "MosavabeSale"
            sheet.cells(1, 4) = "Eslahie"

            sheet.cells(2, 1) = "کد جزء"
            sheet.cells(2, 2) = "عنوان جزء"
            ' Both captions use mn_form itself, with no year offset as in the proposal export.
            sheet.cells(2, 3) = "مصوب " & (mn_form).ToString
            sheet.cells(2, 4) = "اصلاحیه پیشنهادی " & (mn_form).ToString

            For i = 3 To dt.Rows.Count + 2
                For ii = 0 To dt.Columns.Count - 1
                    If ii < 2 Then
                        sheet.cells(i, ii + 1) = dt.Rows(i - 3).Item(ii)
                    Else

                        sheet.cells(i, ii + 1) = Val(dt.Rows(i - 3).Item(ii).ToString)

                    End If

                Next
            Next
            sheet = Nothing
            FolderBrowserDialog1.SelectedPath = ""
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                wbk = appl.ActiveWorkbook
                ' Uses the same file name pattern as the proposal export, so only the chosen
                ' folder and the year change the name.
                appl.ActiveWorkbook.SaveAs(FolderBrowserDialog1.SelectedPath & "\" & name_shercat.Replace("دهیاری ", "") & " - " & "بودجه مصوب درآمد " + NoeShahr & " سال " + mn_form.ToString + ".xlsx")

                appl.ActiveWorkbook.Close(False)
                appl.Quit()
                appl = Nothing
                GC.Collect()
                Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)

            Else
                appl.ActiveWorkbook.Close(False)
                appl.Quit()
                appl = Nothing

            End If
            System.Threading.Thread.CurrentThread.CurrentCulture = oldCI

        End If
    End Sub
    ''' <summary>
    ''' Sends the amendment form type to the four-column export and every other form type to the
    ''' six-column proposal export.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click


        If noe_form = "Budget_Motamem_p" Then

            ExportMotamemToExcel()

        Else
            ExportPishnahadiToExcel()
        End If

    End Sub


    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        form_show()
        ' The account selection form is shown modally after form_show runs, and then disposed, so
        ' the next use of the default instance gets a fresh form.
        Form_entakhab_hasabProge99.ShowDialog()
        Form_entakhab_hasabProge99.Dispose()
    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click

        ' Shows the settings form modally; it is not disposed here, so the same default instance
        ' is reused on later clicks.
        Form_Tanzimat1.ShowDialog()
    End Sub
End Class
