' Exports the proposed revenue budget for the current keys (salmali, code_a, code_sh, code_b,
' code_da, code_dy) to a new Excel workbook that the user saves to a chosen folder. When NoeMali
' is 1 and salmali is 1399 or later, it first tidies three revenue items in
' budje_pishnahadi_daramad and tafsili_hasab2: each item with no positive proposed amount is
' deleted from both tables. It then picks a query over budje_pishnahadi_daramad_show based on
' NoeMali, salmali and a matching sal_mali row, and writes two header rows followed by the scaled
' result rows. The thread culture is switched to en-US for the Excel work and put back afterwards,
' and Excel is closed whether the user saves or cancels.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Globalization


Partial Public Class Frm_ExportToexcelBodje1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query filters on the same six key fields read from the form's state, so the cleanup,
    ''' the export query and the file name all refer to the same organisation and fiscal year. If
    ''' the export query returns no rows, the method leaves before Excel is started.
    ''' </summary>
    Private Sub R_4()
        Dim res As New DataTable
        If NoeMali = 1 And salmali >= 1399 Then
            ' Looks only for rows with mab_boje_p > 0, so an item whose rows are all zero or
            ' negative counts as absent and is removed below.
            res = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where mab_boje_p>0 and  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=14    and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If res.Rows.Count < 1 Then

                ' Deletes the item from both tables together, so the proposal and its detail rows
                ' stay in step. Rows with a zero amount are deleted too.
                objDbfunctions.FunQry(" delete   from  budje_pishnahadi_daramad where   code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=14   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete   from  tafsili_hasab2 where  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=14   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            End If

            res = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where mab_boje_p>0 and  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=16    and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If res.Rows.Count < 1 Then

                objDbfunctions.FunQry(" delete   from  budje_pishnahadi_daramad where  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=16   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete   from  tafsili_hasab2 where   code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=16   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            End If
            ' The third item (code_m=6, code_t2=8) gets extra handling: when it is removed, the
            ' rows after it are given new codes.
            res = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where mab_boje_p>0 and  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=8    and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If res.Rows.Count < 1 Then

                objDbfunctions.FunQry(" delete   from  budje_pishnahadi_daramad where   code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=8  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete   from  tafsili_hasab2 where   code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=8   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                ' These updates run only when the code_t2=8 item was deleted. The code_t2=9 row
                ' takes code 160208 and a new name_t2, and the code_t2=10 row takes 160209. This
                ' moves both codes down by one into the freed slot.
                objDbfunctions.FunQry(" update   tafsili_hasab2 set code_h='160208',code_boje='160208',name_t2=N'جریمه حذف پارکینگ' where  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=9   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update   tafsili_hasab2 set code_h='160209',code_boje='160209' where  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=10   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            End If

            ' Collects the codes of the three items that are still present, joined by " - ". For
            ' example, if only the code_t2=16 and code_m=6/code_t2=8 rows remain, it becomes
            ' "110215 - 160208".
            Dim code_h_bo As String = ""
            ' Unlike the earlier checks, this query has no mab_boje_p > 0 filter, so any row left
            ' after the cleanup counts.
            res = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where   code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=14    and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If res.Rows.Count > 0 Then
                code_h_bo += "110214"
            End If
            res = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=16    and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If res.Rows.Count > 0 Then
                If code_h_bo = "" Then
                    code_h_bo += "110215"
                Else
                    code_h_bo += " - 110215"
                End If
            End If
            res = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where   code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=8    and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If res.Rows.Count > 0 Then
                If code_h_bo = "" Then
                    code_h_bo += "160208"
                Else
                    code_h_bo += " - 160208"
                End If
            End If
            If Not code_h_bo = "" Then
            End If
        End If
        ' Default query, used when no sal_mali row matches below. It returns the columns in export
        ' order, with zeros in place of the previous-period and sharjam columns.
        Dim str As String = "Select code_h_t2, name_t2,'0' as mab_p_v_g_dore_gabl,'0' as  mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,'0' as sharjam,mab_boje_p,mab_boje_m  from budje_pishnahadi_daramad_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "     order by code_h_t2"
        Dim res_mali1 As New DataTable
        ' Matches only if the first four characters of shoro are greater than 1394. Otherwise str
        ' keeps the default query and no row is excluded.
        res_mali1 = objDbfunctions.FunQry("select * from sal_mali where code='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and substring (shoro,1,4)>1394 ", ClsFunction.DataType.DataTable)
        If res_mali1.Rows.Count > 0 Then
            If res_mali1.Rows.Count > 0 Then
                ' For NoeMali 3 and salmali 1397 or later, the single item
                ' code_g=6/code_k=1/code_m=2/code_t=2/code_t2=2 is left out whenever it has a
                ' matching tafsili_hasab2 row for the same keys.
                If NoeMali = 3 And (salmali = 1397 Or salmali = 1398 Or salmali >= 1399) Then
                    str = "select code_h_t2,name_t2,'0' as mab_p_v_g_dore_gabl,'0' as  mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,'0' as sharjam,mab_boje_p,mab_boje_m  from budje_pishnahadi_daramad_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "  and code_g not in(select code_g from tafsili_hasab2 where  budje_pishnahadi_daramad_show.salmali=salmali and budje_pishnahadi_daramad_show.code_g=code_g and budje_pishnahadi_daramad_show.code_k=code_k and budje_pishnahadi_daramad_show.code_m=code_m and budje_pishnahadi_daramad_show.code_t=code_t and budje_pishnahadi_daramad_show.code_t2=code_t2 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g=6 and code_k=1 and code_m=2 and code_t=2 and code_t2=2 )    order by code_h_t2"
                ElseIf NoeMali = 1 And salmali >= 1399 Then
                    ' Same exclusion as above, but the two previous-period columns come from the
                    ' view instead of being forced to '0'.
                    str = "select code_h_t2,name_t2, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,'0' as sharjam,mab_boje_p,mab_boje_m  from budje_pishnahadi_daramad_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "  and code_g not in(select code_g from tafsili_hasab2 where  budje_pishnahadi_daramad_show.salmali=salmali and budje_pishnahadi_daramad_show.code_g=code_g and budje_pishnahadi_daramad_show.code_k=code_k and budje_pishnahadi_daramad_show.code_m=code_m and budje_pishnahadi_daramad_show.code_t=code_t and budje_pishnahadi_daramad_show.code_t2=code_t2 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g=6 and code_k=1 and code_m=2 and code_t=2 and code_t2=2 )     order by code_h_t2"
                Else
                    ' Other cases also add, by UNION, a row with an empty code and zero amounts.
                    ' Because the result is ordered by code_h_t2, the empty code sorts before the
                    ' others. UNION also drops exact duplicate rows.
                    str = "select code_h_t2,name_t2,'0' as mab_p_v_g_dore_gabl,'0' as  mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,'0' as sharjam,mab_boje_p,mab_boje_m  from budje_pishnahadi_daramad_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "  and code_g not in(select code_g from tafsili_hasab2 where  budje_pishnahadi_daramad_show.salmali=salmali and budje_pishnahadi_daramad_show.code_g=code_g and budje_pishnahadi_daramad_show.code_k=code_k and budje_pishnahadi_daramad_show.code_m=code_m and budje_pishnahadi_daramad_show.code_t=code_t and budje_pishnahadi_daramad_show.code_t2=code_t2 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g=6 and code_k=1 and code_m=2 and code_t=2 and code_t2=2 ) union select '' as code_h_t2,'' as name_t2,'0' as mab_p_v_g_dore_gabl,'0' as  mab_p_b_m_dore_gabl,'0' as mab_p_v_g_sa_mabna_baravord,'0' as mab_p_v_g_noh_mabna_baravord,'0' as sharjam,'0' as mab_boje_p,'0' as mab_boje_m    order by code_h_t2"
                End If

            End If
        End If

        Dim res1 As DataTable
        res1 = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
        ' An empty result ends the method here, before the culture is changed or Excel is created,
        ' so nothing needs restoring.
        If res1.Rows.Count < 1 Then
            Exit Sub
        End If

        ' The current culture is saved and en-US is set for the Excel interop calls. It is
        ' restored at the end of the method.
        Dim oldCI As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim x_App As New excel.ApplicationClass
        x_App.UserControl = True
        x_App.Workbooks.Add()

        ' The sheet is late bound as Object, so the cells(...) calls are resolved at run time.
        Dim wsheet As Object 'excel.Worksheet
        wsheet = x_App.Sheets(1)


        ' Row 1 holds fixed column keys and row 2 holds Persian captions, so data starts at row 3.
        wsheet.cells(1, 1) = "BgtCode_Level3"
        wsheet.cells(1, 2) = "BgtTitle_Level3"
        wsheet.cells(1, 3) = "AmalkardeSale_2"
        wsheet.cells(1, 4) = "MosavabeSale_1"
        wsheet.cells(1, 5) = "AmalkardeSale3_2"
        wsheet.cells(1, 6) = "AmalkardeSale9_1"
        wsheet.cells(1, 7) = "SarJam"
        wsheet.cells(1, 8) = "PishbiniSale"
        wsheet.cells(1, 9) = "MosavabeSale"
        wsheet.cells(2, 1) = "کد جزء"
        wsheet.cells(2, 2) = "عنوان جزء"
        ' The captions take their years from sal. With sal = 1400, the collection columns show
        ' 1398 and 1399 and the proposal column shows 1400.
        wsheet.cells(2, 3) = "وصولی قطعی " & (sal - 2).ToString
        wsheet.cells(2, 4) = "مصوب " & (sal - 1).ToString
        wsheet.cells(2, 5) = "وصولی قطعی 3 ماهه آخر " & (sal - 2).ToString
        wsheet.cells(2, 6) = "وصولی قطعی 9 ماهه اول " & (sal - 1).ToString
        wsheet.cells(2, 7) = "سرجمع"
        wsheet.cells(2, 8) = "پیشنهاد " & sal.ToString
        wsheet.cells(2, 9) = "مصوب " & sal.ToString
        ' Sheet row i holds result row i - 3 to skip the two header rows. Sheet columns are result
        ' columns shifted by one, because cells are 1-based.
        For i = 3 To res1.Rows.Count + 2
            For j = 0 To res1.Columns.Count - 1
                If j < 2 Then
                    ' The first two columns (code and title) are copied as they are. Every later
                    ' column is treated as an amount.
                    wsheet.cells(i, j + 1) = res1.Rows(i - 3)(j)
                Else
                    ' Val reads the leading number of the text, and DBNull text "" gives 0. The
                    ' value is divided by tagsim, multiplied by zarb and rounded. For example,
                    ' "1500000" with tagsim 1000 and zarb 1 becomes 1500. Math.Round defaults to
                    ' rounding halves to even, so 2.5 becomes 2.
                    wsheet.cells(i, j + 1) = Math.Round(Val(res1.Rows(i - 3)(j).ToString) / tagsim * zarb)
                End If

            Next
        Next

        wsheet = Nothing
        ' Clearing the path makes the dialog open without the last folder chosen.
        FolderBrowserDialog1.SelectedPath = ""
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try

                ' A drive root such as "C:\" is exactly three characters and already ends in a
                ' separator. A longer path such as "D:\Out" becomes "D:\Out\".
                If Len(FolderBrowserDialog1.SelectedPath) > 3 Then
                    FolderBrowserDialog1.SelectedPath &= "\"
                End If
                ' The file name is name_shercat with a fixed leading word and any slashes removed,
                ' then a fixed caption, NoeShahr and sal, saved as .xlsx.
                x_App.ActiveWorkbook.SaveAs(FolderBrowserDialog1.SelectedPath & name_shercat.Replace("دهیاری ", "").Replace("/", "").Replace("\", "") & " - بودجه مصوب درآمد " & NoeShahr & " سال " & sal.ToString & ".xlsx")
                ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
            Catch ex As Exception
                ' Errors whose message starts with "Cannot access" get their own message, usually
                ' because the target file is open elsewhere. Other save errors show their own text.
                If InStr(ex.Message, "Cannot access") = 1 Then
                    ShowMessage(1, "فایل مورد نظر باز می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
                Else
                    ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
                End If
            End Try
            ' The workbook is closed without saving changes, whether or not SaveAs succeeded.
            ' Errors here are ignored so that Quit still runs.
            Try
                x_App.ActiveWorkbook.Close(False, Type.Missing, Type.Missing)
            Catch ex As Exception
            End Try
            x_App.Quit()
            x_App = Nothing
            ' Forces a collection so the released COM references to Excel are freed promptly.
            GC.Collect()
        Else
            ' On cancel, the workbook is discarded without saving and Excel is shut down.
            x_App.ActiveWorkbook.Close(False, Type.Missing, Type.Missing)
            x_App.Quit()
            x_App = Nothing
        End If
        ' Both dialog branches reach this line, putting back the culture that was active before
        ' the export.
        Threading.Thread.CurrentThread.CurrentCulture = oldCI

    End Sub


End Class
