' Exports the budget rows with code_g 7 and code_k 3 to a new Excel workbook, and keeps two amount
' text boxes formatted with thousand separators. The print button picks one of two export routines
' from noe_form: a six-column sheet or a four-column sheet. Both routines read the same shared
' values (id_salmali, code_a, code_sh, code_b, code_da, code_dy, noe_filde, noe_form). Each builds
' a DataTable from the database, writes it to Excel under two header rows, asks for a folder,
' saves an .xlsx file and quits Excel. The thread culture is switched to en-US around the Excel
' work and put back at the end.
Option Compare Text
Imports Microsoft.Office.Interop
Imports Janus.Windows.GridEX
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani1
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged

        ' Strips the commas, parses the rest as a Decimal and writes it back with grouping, so
        ' typing "1234567" shows "1,234,567". Setting Text raises TextChanged again, but the
        ' second pass gives the same string, so the handler does not loop.
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Rewriting Text moves the caret, so it is put back at the end to let typing continue.
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
    End Sub

    Private Sub TextBoxX8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
    End Sub


    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click


        ' "Budget_Motamem_p" gets the four-column export. Every other value gets the six-column
        ' one.
        If noe_form = "Budget_Motamem_p" Then
            Excel_Budget_mosaw_e()

        Else
            Excel_Budget_mosaw()

        End If

    End Sub


    Private Sub Excel_Budget_mosaw()
        Dim sal_mali_last As Integer
        Dim Dt_tafsili As New DataTable
        ' Selects the detail codes with code_g 7 and code_k 3 for the current year and the
        ' code_da/code_dy pair. They are ordered by the four code parts, and that order becomes
        ' the row order of the sheet.
        Dt_tafsili = objDbfunctions.FunQry("select code_h,name_t,code_g,code_k,code_m,code_t from tafsili_hasab where  salmali=" & Trim(id_salmali) & "   and (code_g=7 and code_k=3 ) and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
        If Dt_tafsili.Rows.Count < 0 Then Exit Sub
        Dim dt1, dt_ms_etabar_pishnahadi_last, dt_max_sal_mali As New DataTable
        Dim A3, A4, A5, A6 As Long
        Dim select_field As String
        dt_max_sal_mali = objDbfunctions.FunQry(" select payan from sal_mali where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        ' The year is the first four characters of payan, so a value starting "1403" gives 1403.
        ' If no sal_mali row matches, the year stays 0.
        If dt_max_sal_mali.Rows.Count > 0 Then sal_mali_last = Val(Mid(dt_max_sal_mali.Rows(0).Item(0).ToString, 1, 4))
        dt1.Columns.Add("A1", GetType(String))
        dt1.Columns.Add("A2", GetType(String))
        dt1.Columns.Add("A3", GetType(String))
        dt1.Columns.Add("A4", GetType(String))
        dt1.Columns.Add("A5", GetType(String))
        dt1.Columns.Add("A6", GetType(String))
        A3 = 0
        A4 = 0
        A5 = 0
        A6 = 0
        ' Picks which column is summed. It is p_mt_etabar_pishnahadi only when noe_form is
        ' "Budget_Motamem_p", and ms_etabar_pishnahadi otherwise.
        select_field = "ms_etabar_pishnahadi"
        If noe_form = "Budget_Motamem_p" Then select_field = "p_mt_etabar_pishnahadi"

        For i = 0 To Dt_tafsili.Rows.Count - 1

            ' Sums the chosen field for one detail row, matching all four code parts. noe_filde is
            ' joined directly in front of "manbae_tamin", so its text becomes part of the WHERE
            ' clause. SUM always returns one row. With no matches that row holds NULL, whose
            ' ToString is "", and Val turns it into 0.
            dt_ms_etabar_pishnahadi_last = objDbfunctions.FunQry("select sum(" & select_field & ") from budje_pishnahadi_hazineomrani_manabetamin " & _
                                                                 " where " & noe_filde & "manbae_tamin <>'' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                                                 " and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                                                                 " and code_g='" & Val(Dt_tafsili.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(Dt_tafsili.Rows(i).Item("code_k").ToString) & "'" & _
                                                                 " and code_m='" & Val(Dt_tafsili.Rows(i).Item("code_m").ToString) & "'  and code_t='" & Val(Dt_tafsili.Rows(i).Item("code_t").ToString) & "'  ", ClsFunction.DataType.DataTable)
            If dt_ms_etabar_pishnahadi_last.Rows.Count > 0 Then A6 = Val(dt_ms_etabar_pishnahadi_last.Rows(0).Item(0).ToString)

            ' A3, A4 and A5 are never changed from 0, so only the sixth column carries a summed
            ' amount. The columns are String-typed, so the numbers are stored as text here.
            dt1.Rows.Add(Trim(Dt_tafsili.Rows(i).Item(0).ToString), _
                         Trim(Dt_tafsili.Rows(i).Item(1).ToString), A3, A4, A5, A6)
        Next
        ' Returns before Excel is started when there is nothing to export.
        If dt1.Rows.Count < 1 Then Exit Sub
        Dim Oldculture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture

        ' Excel interop calls run under en-US. The previous culture is saved first and restored at
        ' the end of the routine.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim _Excel As New Microsoft.Office.Interop.Excel.Application
        _Excel.UserControl = True
        _Excel.Workbooks.Add()
        Dim xlsheet = _Excel.Sheets(1)
        ' Row 1 holds fixed column keys and row 2 holds the Persian captions. The captions are
        ' built from the year: with 1403 they show 1401 for column 3, 1402 for columns 4 and 5,
        ' and 1403 for column 6.
        xlsheet.cells(1, 1) = "BgtCode_Level3"
        xlsheet.cells(1, 2) = "BgtTitle_Level3"
        xlsheet.cells(1, 3) = "AmalkardeSale_2"
        xlsheet.cells(1, 4) = "MosavabeSale_1"
        xlsheet.cells(1, 5) = "PishbiniSale"
        xlsheet.cells(1, 6) = "MosavabeSale"

        xlsheet.cells(2, 1) = "کد جزء"
        xlsheet.cells(2, 2) = "عنوان جزء"
        xlsheet.cells(2, 3) = "وصولی قطعی " & (sal_mali_last - 2).ToString
        xlsheet.cells(2, 4) = "مصوب " & (sal_mali_last - 1).ToString
        xlsheet.cells(2, 5) = "پیشنهاد " & (sal_mali_last - 1).ToString
        xlsheet.cells(2, 6) = "مصوب " & sal_mali_last.ToString

        ' Data starts at sheet row 3, so sheet row i reads dt1 row i-3 (row 3 reads row 0). The
        ' first two columns go in as text. The rest pass through Val, so Excel receives numbers
        ' instead of the stored strings.
        For i = 3 To dt1.Rows.Count + 2
            For k As Integer = 0 To dt1.Columns.Count - 1
                If k < 2 Then
                    xlsheet.cells(i, k + 1) = dt1.Rows(i - 3).Item(k)
                Else
                    xlsheet.cells(i, k + 1) = Val(dt1.Rows(i - 3).Item(k).ToString)
                End If
            Next
        Next
        xlsheet = Nothing
        ' Clearing the path means the dialog does not start from a folder chosen earlier.
        FolderBrowserDialog1.SelectedPath = ""
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            With _Excel.ActiveWorkbook
                ' The file name is the company name with one prefix removed, a fixed caption,
                ' NoeShahr and the year.
                .SaveAs(FolderBrowserDialog1.SelectedPath & "\" & name_shercat.Replace("دهیاری ", "") & " - بودجه مصوب درآمد " & NoeShahr & " سال " & sal_mali_last.ToString & ".xlsx")
            End With
            ' The workbook is already saved, so it is closed without saving. After Quit, the
            ' reference is dropped and a collection is forced to release the Excel COM object.
            _Excel.ActiveWorkbook.Close(False)
            _Excel.Quit()
            _Excel = Nothing
            GC.Collect()
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            ' On cancel, the workbook is discarded unsaved and Excel is closed, so no file is
            ' written.
            _Excel.ActiveWorkbook.Close(False)
            _Excel.Quit()
            _Excel = Nothing
        End If
        System.Threading.Thread.CurrentThread.CurrentCulture = Oldculture

    End Sub
    ''' <summary>
    ''' Works like the six-column export, but the sheet has only code, title, a zero column and the
    ''' summed amount. Both header captions use the year itself.
    ''' </summary>
    Private Sub Excel_Budget_mosaw_e()
        Dim sal_mali_last As Integer
        Dim Dt_tafsili As New DataTable
        Dt_tafsili = objDbfunctions.FunQry("select code_h,name_t,code_g,code_k,code_m,code_t from tafsili_hasab where  salmali=" & Trim(id_salmali) & "   and (code_g=7 and code_k=3 ) and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
        If Dt_tafsili.Rows.Count < 0 Then Exit Sub
        Dim dt1, dt_ms_etabar_pishnahadi_last, dt_max_sal_mali As New DataTable
        Dim A3, A4, A5, A6 As Long
        Dim select_field As String
        dt_max_sal_mali = objDbfunctions.FunQry(" select payan from sal_mali where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt_max_sal_mali.Rows.Count > 0 Then sal_mali_last = Val(Mid(dt_max_sal_mali.Rows(0).Item(0).ToString, 1, 4))
        dt1.Columns.Add("A1", GetType(String))
        dt1.Columns.Add("A2", GetType(String))
        dt1.Columns.Add("A3", GetType(String))
        dt1.Columns.Add("A4", GetType(String))

        A3 = 0
        A4 = 0
        A5 = 0
        A6 = 0
        select_field = "ms_etabar_pishnahadi"
        ' When this routine is reached from the print button, noe_form is "Budget_Motamem_p", so
        ' p_mt_etabar_pishnahadi is the field that gets summed.
        If noe_form = "Budget_Motamem_p" Then select_field = "p_mt_etabar_pishnahadi"
        For i = 0 To Dt_tafsili.Rows.Count - 1

            dt_ms_etabar_pishnahadi_last = objDbfunctions.FunQry("select sum(" & select_field & ") from budje_pishnahadi_hazineomrani_manabetamin " & _
                                                                 " where " & noe_filde & "manbae_tamin <>'' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                                                 " and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                                                                 " and code_g='" & Val(Dt_tafsili.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(Dt_tafsili.Rows(i).Item("code_k").ToString) & "'" & _
                                                                 " and code_m='" & Val(Dt_tafsili.Rows(i).Item("code_m").ToString) & "'  and code_t='" & Val(Dt_tafsili.Rows(i).Item("code_t").ToString) & "'  ", ClsFunction.DataType.DataTable)
            If dt_ms_etabar_pishnahadi_last.Rows.Count > 0 Then A6 = Val(dt_ms_etabar_pishnahadi_last.Rows(0).Item(0).ToString)

            ' Writes only A3 (always 0) and A6, matching the four columns defined above.
            dt1.Rows.Add(Trim(Dt_tafsili.Rows(i).Item(0).ToString), _
                         Trim(Dt_tafsili.Rows(i).Item(1).ToString), A3, A6)
        Next
        If dt1.Rows.Count < 1 Then Exit Sub


        Dim Oldculture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture

        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim _Excel As New Microsoft.Office.Interop.Excel.Application
        _Excel.UserControl = True
        _Excel.Workbooks.Add()
        Dim xlsheet = _Excel.Sheets(1)
        xlsheet.cells(1, 1) = "BgtCode_Level3"
        xlsheet.cells(1, 2) = "BgtTitle_Level3"
        xlsheet.cells(1, 3) = "MosavabeSale"
        xlsheet.cells(1, 4) = "Eslahie"


        xlsheet.cells(2, 1) = "کد جزء"
        xlsheet.cells(2, 2) = "عنوان جزء"
        xlsheet.cells(2, 3) = "مصوب " & (sal_mali_last).ToString
        xlsheet.cells(2, 4) = "اصلاحیه پیشنهادی " & (sal_mali_last).ToString

        ' Same layout as the other export: data from sheet row 3, text in the first two columns,
        ' numbers in the last two.
        For i = 3 To dt1.Rows.Count + 2
            For k As Integer = 0 To dt1.Columns.Count - 1
                If k < 2 Then
                    xlsheet.cells(i, k + 1) = dt1.Rows(i - 3).Item(k)
                Else
                    xlsheet.cells(i, k + 1) = Val(dt1.Rows(i - 3).Item(k).ToString)
                End If
            Next
        Next
        xlsheet = Nothing
        FolderBrowserDialog1.SelectedPath = ""
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            With _Excel.ActiveWorkbook
                ' Builds the same file name as the six-column export.
                .SaveAs(FolderBrowserDialog1.SelectedPath & "\" & name_shercat.Replace("دهیاری ", "") & " - بودجه مصوب درآمد " & NoeShahr & " سال " & sal_mali_last.ToString & ".xlsx")
            End With
            _Excel.ActiveWorkbook.Close(False)
            _Excel.Quit()
            _Excel = Nothing
            GC.Collect()
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            _Excel.ActiveWorkbook.Close(False)
            _Excel.Quit()
            _Excel = Nothing

        End If
        System.Threading.Thread.CurrentThread.CurrentCulture = Oldculture

    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        ' Opens the settings form modally, blocking this form until it closes.
        Form_Tanzimat1.ShowDialog()

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' form_show runs before the account-selection dialog opens. The dialog is disposed once it
        ' closes.
        form_show()
        Form_entakhab_hasab1a.ShowDialog()
        Form_entakhab_hasab1a.Dispose()

    End Sub
End Class
