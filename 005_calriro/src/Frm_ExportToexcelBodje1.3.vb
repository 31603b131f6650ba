' Exports one Excel workbook per registered village (dehyari rows with sabt = '1') listing its
' level-3 budget items with three summed, scaled amounts. R_7A loops over the villages and writes
' each one's codes into set_data, overwriting the shared values it saved first and restores after
' the loop. For each village it finds the fiscal year id in sal_mali, reads the item list from
' tafsili_hasab, sums amounts per item from budje_pishnahadi_hazineomrani_manabetamin into a
' five-column table, then writes that table to a new workbook saved in the chosen folder. Option
' Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Partial Public Class Frm_ExportToexcelBodje1
    Inherits System.Windows.Forms.Form

    Private Sub R_7A()
        ' Clearing the path makes the dialog open without the folder chosen on a previous run.
        FolderBrowserDialog1.SelectedPath = ""
        ' Any save error sets this to False. Any other outcome, including no registered
        ' villages or a cancelled dialog, shows the success message.
        Dim pusha As Boolean = True
        Dim m_day As DataTable = New DataTable
        ' Column order matters: indexes 0 to 4 are the five location codes copied into set_data,
        ' and index 5 is the name used to build the output file name.
        m_day = objDbfunctions.FunQry("SELECT         code_a, code_sh, code_b, code_da, code_dy,name_dy " & _
                              " FROM            dehyari  WHERE       (sabt = '1') ", ClsFunction.DataType.DataTable)
        If m_day.Rows.Count > 0 Then
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The shared set_data codes and id_salmali are saved here because the loop
                ' overwrites them, and they are restored once all villages are processed.
                Dim cA As String = set_data.code_a
                Dim cSh As String = set_data.code_sh
                Dim cB As String = set_data.code_b
                Dim cDa As String = set_data.code_da
                Dim cDy As String = set_data.code_dy
                Dim salmali_active As String = set_data.id_salmali
                Dim i As Integer = 0
                For i = 0 To m_day.Rows.Count - 1
                    set_data.code_a = Trim(m_day.Rows(i).Item(0).ToString)
                    set_data.code_sh = Trim(m_day.Rows(i).Item(1).ToString)
                    set_data.code_b = Trim(m_day.Rows(i).Item(2).ToString)
                    set_data.code_da = Trim(m_day.Rows(i).Item(3).ToString)
                    set_data.code_dy = Trim(m_day.Rows(i).Item(4).ToString)
                    Dim dtmlist As DataTable = New DataTable
                    ' The fiscal year row is matched by its start date, built from
                    ' set_data.salmali, for example 1398 gives '1398/01/01'; set_data.salmali is
                    ' not changed in the loop, so every village uses the same year.
                    dtmlist = objDbfunctions.FunQry("select code from  sal_mali   where shoro='" & set_data.salmali & "/01/01' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    ' If no fiscal year row matches, the village is skipped and no file is written.
                    If dtmlist.Rows.Count > 0 Then
                        set_data.id_salmali = Val(dtmlist.Rows(0).Item(0).ToString)
                    Else
                        GoTo ss1
                    End If

                    Dim t_hazine_list As DataTable = New DataTable
                    Dim codePByammandad As String = ""
                    ' For year 1396 only, items with code_h 35070 are left out of every item query
                    ' below.
                    If set_data.salmali = 1396 Then codePByammandad = " and code_h<>'35070'"
                    If set_data.salmali < 1397 Then
                        ' Before 1397 the item list is first taken from the village's 1397 fiscal
                        ' year, for example salmali 1396 still reads the 1397 items, falling back
                        ' to the current id_salmali only when that returns nothing.
                        t_hazine_list = objDbfunctions.FunQry("select code_h,name_t,code_g,code_k,code_m,code_t from tafsili_hasab where  salmali  in ( select code from sal_mali where  substring(shoro,1,4)=1397  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )    " & codePByammandad & "   and (code_g='" & CodeGHazine & "' and code_k=3 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
                        If t_hazine_list.Rows.Count < 1 Then
                            t_hazine_list = objDbfunctions.FunQry("select code_h,name_t,code_g,code_k,code_m,code_t from tafsili_hasab where  salmali=" & Trim(set_data.id_salmali) & "   " & codePByammandad & "   and (code_g='" & CodeGHazine & "' and code_k=3 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
                        End If
                    Else
                        t_hazine_list = objDbfunctions.FunQry("select code_h,name_t,code_g,code_k,code_m,code_t from tafsili_hasab where  salmali=" & Trim(set_data.id_salmali) & "   " & codePByammandad & "   and (code_g='" & CodeGHazine & "' and code_k=3 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
                    End If

                    If t_hazine_list.Rows.Count < 0 Then
                        GoTo ss1
                    End If
                    Dim dt_bodjetri_ast_7A As Data.DataTable = New Data.DataTable
                    Dim t_list_bodje_comp7a As DataTable = New DataTable
                    Dim salmali_Active_list As DataTable = New DataTable
                    Dim salmali_shobe_list As DataTable = New DataTable
                    Dim sal_mali_paian As DataTable = New DataTable
                    ' The fiscal year's end date supplies the year shown in headers and the file
                    ' name.
                    sal_mali_paian = objDbfunctions.FunQry(" select payan from sal_mali where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
                    Dim salmali_paiaani As Double
                    ' The first four characters give the year, for example '1399/12/29' gives
                    ' 1399; with no matching row the value stays 0.
                    If sal_mali_paian.Rows.Count > 0 Then salmali_paiaani = Val(Strings.Mid(sal_mali_paian.Rows(0).Item(0).ToString, 1, 4))

                    ' All five columns are String, so the three amounts are stored as text and
                    ' converted back when written.
                    dt_bodjetri_ast_7A.Columns.Add("A1", GetType(String))
                    dt_bodjetri_ast_7A.Columns.Add("A2", GetType(String))
                    dt_bodjetri_ast_7A.Columns.Add("A3", GetType(String))
                    dt_bodjetri_ast_7A.Columns.Add("A4", GetType(String))
                    dt_bodjetri_ast_7A.Columns.Add("A5", GetType(String))
                    ' These totals are declared outside the item loop, so a failed calculation
                    ' below leaves the previous item's value in place.
                    Dim vms_pish As Double = 0
                    Dim vpms_pish As Double = 0
                    Dim vmt_pish As Double = 0
                    Dim field_mt_pishnahadi As String = "mt_etabar_pishnahadi"
                    Dim v As Double
                    For v = 0 To t_hazine_list.Rows.Count - 1
                        ' An aggregate without GROUP BY returns one row even when nothing matches;
                        ' NULL sums then read as 0 through Val.
                        t_list_bodje_comp7a = objDbfunctions.FunQry("select sum(ms_etabar_pishnahadi),sum(p_mt_etabar_pishnahadi),sum(" & field_mt_pishnahadi & ") from budje_pishnahadi_hazineomrani_manabetamin " & _
                         " where mt_manbae_tamin <>'' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "' " & _
                         " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                         " and code_g='" & Val(t_hazine_list.Rows(v)("code_g").ToString) & "' and code_k='" & Val(t_hazine_list.Rows(v)("code_k").ToString) & "'" & _
                         " and code_m='" & Val(t_hazine_list.Rows(v)("code_m").ToString) & "'  and code_t='" & Val(t_hazine_list.Rows(v)("code_t").ToString) & "'  ", ClsFunction.DataType.DataTable)
                        If t_list_bodje_comp7a.Rows.Count > 0 Then
                            Try
                                ' Each sum is divided by tagsim, multiplied by zarb and rounded,
                                ' for example 12,500,000 with tagsim 1000 and zarb 1 gives 12500;
                                ' any exception is swallowed.
                                vms_pish = Math.Round(Val(t_list_bodje_comp7a.Rows(0).Item(0).ToString) / tagsim * zarb)
                            Catch ex As Exception
                            End Try
                            Try
                                vpms_pish = Math.Round(Val(t_list_bodje_comp7a.Rows(0).Item(1).ToString) / tagsim * zarb)
                            Catch ex As Exception

                            End Try
                            Try
                                vmt_pish = Math.Round(Val(t_list_bodje_comp7a.Rows(0).Item(2).ToString) / tagsim * zarb)
                            Catch ex As Exception

                            End Try
                        End If

                        ' One output row per item: code_h, name_t, then the three totals.
                        dt_bodjetri_ast_7A.Rows.Add(Trim(t_hazine_list.Rows(v)(0).ToString), Trim(t_hazine_list.Rows(v)(1).ToString), vms_pish, vpms_pish, vmt_pish)
                    Next
                    ' A village with no items gets no workbook.
                    If dt_bodjetri_ast_7A.Rows.Count < 1 Then GoTo ss1
                    ''''''''''''''''''transfer to excel
                    Dim ci_cul As System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                    ' Excel is driven under the en-US culture; the saved culture is restored at
                    ' the end of each village's iteration.
                    Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                    ' A separate Excel instance is started for each village and shut down after
                    ' its save.
                    Dim ExcelApplication1 As Microsoft.Office.Interop.Excel.ApplicationClass = New Microsoft.Office.Interop.Excel.ApplicationClass
                    ExcelApplication1.UserControl = True

                    ExcelApplication1.Workbooks.Add()

                    ' Row 1 holds fixed English field keys and row 2 Persian headings carrying the
                    ' end year; data starts at row 3.
                    With ExcelApplication1.Sheets(1)
                        .cells(1, 1) = "BgtCode_Level3"
                        .cells(1, 2) = "BgtTitle_Level3"
                        .cells(1, 3) = "MosavabeSale"
                        .cells(1, 4) = "Eslahie"
                        .cells(1, 5) = "EslahieMosavab"
                        Dim ix As Integer
                        .cells(2, 1) = "کد جزء"
                        .cells(2, 2) = "عنوان جزء"
                        .cells(2, 3) = "مصوب " & salmali_paiaani.ToString
                        .cells(2, 4) = "اصلاحیه پیشنهادی " & salmali_paiaani.ToString
                        .cells(2, 5) = "اصلاحیه مصوب " & salmali_paiaani.ToString
                        ' The loop variable v is reused here: sheet row v reads table row v - 3.
                        For v = 3 To dt_bodjetri_ast_7A.Rows.Count + 2
                            For ix = 0 To dt_bodjetri_ast_7A.Columns.Count - 1
                                If ix < 3 Then
                                    ' When NoeMali is 3 and the year is before 1399, the title
                                    ' column is replaced by NameHazineOmrani looked up from the
                                    ' item code in column 0.
                                    If ix = 1 And set_narmafzar.NoeMali = 3 And set_data.salmali < 1399 Then
                                        .cells(v, ix + 1) = set_data.NameHazineOmrani(dt_bodjetri_ast_7A.Rows(v - 3)(0).ToString.Trim())
                                    Else
                                        ' Columns A to C are written as stored, so the first
                                        ' amount (ix = 2) goes in as text.
                                        .cells(v, ix + 1) = dt_bodjetri_ast_7A.Rows(v - 3)(ix)
                                    End If
                                Else
                                    ' Columns D and E are converted back to numbers and rounded
                                    ' before writing.
                                    .cells(v, ix + 1) = Math.Round(Val(dt_bodjetri_ast_7A.Rows(v - 3)(ix).ToString))
                                End If


                            Next
                        Next
                    End With
                    ExcelApplication1.Columns.AutoFit()
                    ExcelApplication1.Rows.AutoFit()
                    Try
                        ' A separator is added unless the path already ends with one; paths of
                        ' three characters or fewer, such as a drive root, are left as they are.
                        If Len(FolderBrowserDialog1.SelectedPath) > 3 AndAlso Not FolderBrowserDialog1.SelectedPath.EndsWith("\") Then FolderBrowserDialog1.SelectedPath = FolderBrowserDialog1.SelectedPath & "\"
                        ' i still indexes the current village, so its name, with a prefix and any
                        ' slashes removed, plus NoeShahr and the end year, forms the .xlsx file
                        ' name.
                        ExcelApplication1.ActiveWorkbook.SaveAs(FolderBrowserDialog1.SelectedPath & Trim(m_day.Rows(i).Item(5).ToString).Replace("دهیاری ", "").Replace("/", "").Replace("\", "") & " - اصلاحيه عمران " & NoeShahr & " سال " & salmali_paiaani.ToString & ".xlsx")
                    Catch sx As Exception
                        ' A failed save only marks the overall result; the loop continues with the
                        ' next village.
                        pusha = False
                    End Try

                    ' The workbook is closed without saving again and Excel is quit; dropping the
                    ' reference and forcing a collection lets the COM object be released.
                    ExcelApplication1.ActiveWorkbook.Close(False)
                    ExcelApplication1.Quit()
                    ExcelApplication1 = Nothing
                    GC.Collect()
                    Threading.Thread.CurrentThread.CurrentCulture = ci_cul
ss1:
                Next

                ' Restores the shared selection captured before the loop so later code sees the
                ' original village and fiscal year.
                set_data.code_a = cA
                set_data.code_sh = cSh
                set_data.code_b = cB
                set_data.code_da = cDa
                set_data.code_dy = cDy
                set_data.id_salmali = salmali_active
            End If
        End If
        ' A single message summarises the run: failure if any save threw, otherwise success.
        If pusha = False Then
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        End If
    End Sub

End Class
