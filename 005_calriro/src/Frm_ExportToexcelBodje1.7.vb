' Exports one fiscal year's revenue budget rows for the unit identified by the form's code_a,
' code_sh, code_b, code_da and code_dy fields to a new Excel workbook. R_8 picks one of three
' queries, writes two header rows and then the data rows, and rescales the amount columns by
' tagsim and zarb. It then asks for a folder, saves the workbook there and closes Excel whether or
' not a folder was chosen. The thread culture is switched to en-US for the Excel work and restored
' at the end.
Option Compare Text
Imports System.Globalization
Partial Public Class Frm_ExportToexcelBodje1
    Inherits System.Windows.Forms.Form

    Sub R_8()

        ' Default query whose three amount columns are zero or placeholders; it is used only when
        ' the sal_mali lookup below finds no row.
        Dim sql As String = "select code_h_t2,name_t2,'0' as mab,'0' as mab1,mab_boje_motamem  from budje_pishnahadi_daramad_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "     order by code_h_t2"
        Dim dt11 As New DataTable
        ' This lookup only decides which query runs; its rows are not exported. It matches only
        ' when the first four characters of shoro compare above 1394.
        dt11 = objDbfunctions.FunQry("select * from sal_mali where code='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and substring (shoro,1,4)>1394 ", ClsFunction.DataType.DataTable)
        If dt11.Rows.Count > 0 Then
            ' The two branches differ only in that the Else query adds, by union, a placeholder
            ' row with code '0' and a dashed title. Both branches drop rows that match the
            ' tafsili_hasab2 entry with code_g=6, code_k=1, code_m=2, code_t=2, code_t2=2.
            If NoeMali = 3 And (salmali = 1397 Or salmali = 1398 Or salmali >= 1399) Then
                sql = " select code_h_t2,name_t2,mab_boje_m,mab_boje_motamem_p as mab1,mab_boje_motamem  from budje_pishnahadi_daramad_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "   and code_g not in(select code_g from tafsili_hasab2 where  budje_pishnahadi_daramad_show.salmali=salmali and budje_pishnahadi_daramad_show.code_g=code_g and budje_pishnahadi_daramad_show.code_k=code_k and budje_pishnahadi_daramad_show.code_m=code_m and budje_pishnahadi_daramad_show.code_t=code_t and budje_pishnahadi_daramad_show.code_t2=code_t2 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g=6 and code_k=1 and code_m=2 and code_t=2 and code_t2=2 )    order by code_h_t2"
            Else
                sql = " select code_h_t2,name_t2,mab_boje_m,mab_boje_motamem_p as mab1,mab_boje_motamem  from budje_pishnahadi_daramad_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "   and code_g not in(select code_g from tafsili_hasab2 where  budje_pishnahadi_daramad_show.salmali=salmali and budje_pishnahadi_daramad_show.code_g=code_g and budje_pishnahadi_daramad_show.code_k=code_k and budje_pishnahadi_daramad_show.code_m=code_m and budje_pishnahadi_daramad_show.code_t=code_t and budje_pishnahadi_daramad_show.code_t2=code_t2 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g=6 and code_k=1 and code_m=2 and code_t=2 and code_t2=2 ) union select '0' as code_h_t2,'-----------' as name_t2,'0' as mab1,'0' as mab2,'0' as mab_boje_motamem   order by code_h_t2"
            End If
        End If
        Dim dtt As New DataTable
        dtt = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        ' An empty result returns before the culture changes or Excel starts, so there is nothing
        ' to restore or close.
        If dtt.Rows.Count < 1 Then
            Exit Sub
        End If
        Dim oldCI As CultureInfo
        oldCI = System.Threading.Thread.CurrentThread.CurrentCulture
        ' Kept in oldCI so the original culture can be restored as the last step.
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

        Dim objExcel As New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim Sheetz As Object
        objExcel.UserControl = True
        objExcel.Workbooks.Add()
        Sheetz = objExcel.Sheets(1)
        Sheetz.cells(1, 1) = "BgtCode_Level3"
        Sheetz.cells(1, 2) = "BgtTitle_Level3"
        Sheetz.cells(1, 3) = "MosavabeSale"
        Sheetz.cells(1, 4) = "Eslahie"
        Sheetz.cells(1, 5) = "EslahieMosavab"
        Sheetz.cells(2, 1) = "کد جزء"
        Sheetz.cells(2, 2) = "عنوان جزء"
        Sheetz.cells(2, 3) = "مصوب " & sal.ToString
        Sheetz.cells(2, 4) = "اصلاحیه پیشنهادی " & sal.ToString
        Sheetz.cells(2, 5) = "اصلاحیه مصوب " & sal.ToString

        ' Rows 1 and 2 hold the headers, so sheet row i takes result row i-3. For example, i=3
        ' writes row 0.
        For i = 3 To dtt.Rows.Count + 2
            For j = 0 To dtt.Columns.Count - 1

                If j < 2 Then
                    ' Under this condition the title is not taken from name_t2 but looked up from
                    ' the row's code (column 0) through set_data.NameDaramad.
                    If j = 1 And NoeMali = 3 And salmali < 1399 Then
                        Sheetz.cells(i, j + 1) = set_data.NameDaramad(dtt.Rows(i - 3).Item(0).ToString.Trim)
                    Else
                        Sheetz.cells(i, j + 1) = dtt.Rows(i - 3).Item(j)
                    End If
                Else
                    ' Amount columns are rescaled. For example, "2500000" with tagsim 1000 and
                    ' zarb 1 gives 2500. Val reads only the leading number, and Math.Round rounds
                    ' halves to even, so 2.5 becomes 2.
                    Sheetz.cells(i, j + 1) = Math.Round(Val(dtt.Rows(i - 3).Item(j).ToString) / tagsim * zarb)
                End If
            Next
        Next
        Sheetz = Nothing
        ' Cleared so the dialog opens without a preselected folder.
        FolderBrowserDialog1.SelectedPath = ""


        objExcel.Columns.AutoFit()
        objExcel.Rows.AutoFit()

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim opbook As Microsoft.Office.Interop.Excel.Workbook
                ' A drive root such as "C:\" (3 characters) already ends in a backslash. Longer
                ' paths need one appended before the file name is joined.
                If Len(FolderBrowserDialog1.SelectedPath) > 3 Then
                    FolderBrowserDialog1.SelectedPath = FolderBrowserDialog1.SelectedPath & "\"
                End If
                opbook = objExcel.ActiveWorkbook
                ' Removing "/" and "\" from name_shercat stops the unit name from adding folder
                ' levels to the saved path.
                opbook.SaveAs(FolderBrowserDialog1.SelectedPath & name_shercat.Replace("دهیاری ", "").Replace("/", "").Replace("\", "") & " - اصلاحيه درآمد " & NoeShahr & " سال " & sal.ToString & ".xlsx")

                Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)

            Catch ex As Exception

                ' A target file already open elsewhere shows up as a message starting with "Cannot
                ' access". Any other save error is shown with its own text.
                If InStr(ex.Message, "Cannot access", CompareMethod.Text) = 1 Then
                    Pmsgbox.ShowMessage(1, "فایل مورد نظر باز می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
                Else
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
                End If

            End Try

            ' Close(False) discards the workbook without prompting. It is already saved at this
            ' point, or failed to save with the error shown above.
            objExcel.ActiveWorkbook.Close(False)
            objExcel.Quit()
            objExcel = Nothing
            GC.Collect()
        Else
            ' On cancel the workbook is discarded unsaved and Excel is shut down the same way.
            objExcel.ActiveWorkbook.Close(False)
            objExcel.Quit()
            objExcel = Nothing
        End If
        System.Threading.Thread.CurrentThread.CurrentCulture = oldCI

    End Sub
End Class
