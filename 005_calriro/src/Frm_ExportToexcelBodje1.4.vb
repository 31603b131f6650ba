' Exports one five-column Excel workbook of revenue budget lines for each registered dehyari row
' into a folder the user picks. Each row's location codes are written into the shared set_data
' fields. Its fiscal year id is then looked up, and a query on budje_pishnahadi_daramad_show is
' built whose form depends on a later sal_mali record, set_narmafzar.NoeMali and set_data.salmali.
' The results fill a fresh Excel instance, which is saved and closed. The original set_data values
' are kept before the loop and put back after it, and the thread culture is switched to en-US
' around each Excel session.
Option Compare Text

Partial Public Class Frm_ExportToexcelBodje1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one workbook per registered rural municipality into the chosen folder. Any save
    ''' error switches the final message to failure.
    ''' </summary>
    Sub R_8A()
        ' Clearing the path makes the dialog open with no preselected folder. It also ensures the
        ' trailing-separator check in the save step starts from the newly chosen path.
        FolderBrowserDialog1.SelectedPath = ""
        Dim conteroller As Boolean = True
        Dim data_code_a As New DataTable

        ' Columns are read by position below: 0 to 4 are the location codes and 5 (name_dy) builds
        ' the file name. With no rows, or a cancelled dialog, conteroller stays True and the
        ' success message is shown.
        data_code_a = objDbfunctions.FunQry("SELECT         code_a, code_sh, code_b, code_da, code_dy,name_dy " & _
                                                " FROM            dehyari " & _
                                                 " WHERE       (sabt = '1') ", ClsFunction.DataType.DataTable)

        If data_code_a.Rows.Count > 0 Then
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' These are saved because the loop overwrites the same shared set_data fields that
                ' every query below reads.
                Dim code_a As String = set_data.code_a
                Dim code_sh As String = set_data.code_sh
                Dim code_b As String = set_data.code_b
                Dim code_da As String = set_data.code_da
                Dim code_dy As String = set_data.code_dy
                Dim salmali As String = set_data.id_salmali

                For i As Integer = 0 To data_code_a.Rows.Count - 1
                    set_data.code_a = Trim(data_code_a.Rows(i).Item(0).ToString)
                    set_data.code_sh = Trim(data_code_a.Rows(i).Item(1).ToString)
                    set_data.code_b = Trim(data_code_a.Rows(i).Item(2).ToString)
                    set_data.code_da = Trim(data_code_a.Rows(i).Item(3).ToString)
                    set_data.code_dy = Trim(data_code_a.Rows(i).Item(4).ToString)
                    Dim data_salmali As DataTable = New DataTable
                    ' The record is matched by its start date built from set_data.salmali, so a
                    ' salmali of 1399 looks for shoro = '1399/01/01'.
                    data_salmali = objDbfunctions.FunQry("select code from  sal_mali   where shoro='" & set_data.salmali & "/01/01' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    ' When nothing matches, id_salmali keeps its value from the previous
                    ' iteration, or the saved original on the first.
                    If data_salmali.Rows.Count > 0 Then
                        set_data.id_salmali = Val(data_salmali.Rows(0).Item(0).ToString)
                    End If
                    Dim qrytag As String

                    ' This default query, with zeros in the two middle amount columns, is used
                    ' only when the check below finds no sal_mali row.
                    qrytag = "select code_h_t2,name_t2,'0' as mab,'0' as mab1,mab_boje_motamem " & _
                             " from budje_pishnahadi_daramad_show " & _
                             "where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "     order by code_h_t2"

                    Dim data_sal_mali As DataTable = New DataTable
                    ' Only a record whose shoro starts with a year greater than 1394 replaces the
                    ' default query.
                    data_sal_mali = objDbfunctions.FunQry("select * from sal_mali where code='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and substring (shoro,1,4)>1394 ", ClsFunction.DataType.DataTable)
                    If data_sal_mali.Rows.Count > 0 Then
                        ' Both branches drop lines whose code_g matches a tafsili_hasab2 row with
                        ' the fixed code path 6, 1, 2, 2, 2 for this location and year. This
                        ' branch, taken for NoeMali 3 when salmali is 1397 or later, adds no extra
                        ' row.
                        If set_narmafzar.NoeMali = 3 And (set_data.salmali = 1397 Or set_data.salmali = 1398 Or set_data.salmali >= 1399) Then
                            qrytag = " " & _
                                       "select code_h_t2,name_t2,mab_boje_m,mab_boje_motamem_p as mab1,mab_boje_motamem " & _
                                              " from budje_pishnahadi_daramad_show " & _
                                                "where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  " & _
                                                  " and code_g not in(select code_g from tafsili_hasab2 where  budje_pishnahadi_daramad_show.salmali=salmali and budje_pishnahadi_daramad_show.code_g=code_g and budje_pishnahadi_daramad_show.code_k=code_k and budje_pishnahadi_daramad_show.code_m=code_m and budje_pishnahadi_daramad_show.code_t=code_t and budje_pishnahadi_daramad_show.code_t2=code_t2 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g=6 and code_k=1 and code_m=2 and code_t=2 and code_t2=2 )   " & _
                                                   " order by code_h_t2"
                        Else
                            ' The union adds a row with code '0' and a dashed title, which the
                            ' final ORDER BY sorts together with the real lines.
                            qrytag = " " & _
                                          "select code_h_t2,name_t2,mab_boje_m,mab_boje_motamem_p as mab1,mab_boje_motamem " & _
                                                 " from budje_pishnahadi_daramad_show " & _
                                                   "where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  " & _
                                                     " and code_g not in(select code_g from tafsili_hasab2 where  budje_pishnahadi_daramad_show.salmali=salmali and budje_pishnahadi_daramad_show.code_g=code_g and budje_pishnahadi_daramad_show.code_k=code_k and budje_pishnahadi_daramad_show.code_m=code_m and budje_pishnahadi_daramad_show.code_t=code_t and budje_pishnahadi_daramad_show.code_t2=code_t2 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g=6 and code_k=1 and code_m=2 and code_t=2 and code_t2=2 )" & _
                                                      " union select '0' as code_h_t2,'-----------' as name_t2,'0' as mab1,'0' as mab2,'0' as mab_boje_motamem  " & _
                                                        " order by code_h_t2"
                        End If

                    End If

                    Dim dt As DataTable = New DataTable
                    dt = CType(objDbfunctions.FunQry(qrytag, ClsFunction.DataType.DataTable), DataTable)
                    ' An empty result creates no workbook for this row and leaves conteroller
                    ' unchanged.
                    If dt.Rows.Count() < 1 Then
                    Else
                        ' The caller's culture is kept here and restored once this workbook is
                        ' closed.
                        Dim culture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                        Dim Excel As Microsoft.Office.Interop.Excel.ApplicationClass
                        Excel = New Microsoft.Office.Interop.Excel.ApplicationClass
                        Excel.UserControl = True
                        Excel.Workbooks.Add()
                        Dim WkSt As Object
                        WkSt = Excel.Sheets(1)
                        ' Row 1 holds English field names and row 2 holds headings that include
                        ' sal. Data starts on row 3.
                        WkSt.cells(1, 1) = "BgtCode_Level3"
                        WkSt.cells(1, 2) = "BgtTitle_Level3"
                        WkSt.cells(1, 3) = "MosavabeSale"
                        WkSt.cells(1, 4) = "Eslahie"
                        WkSt.cells(1, 5) = "EslahieMosavab"
                        WkSt.cells(2, 1) = "کد جزء"
                        WkSt.cells(2, 2) = "عنوان جزء"
                        WkSt.cells(2, 3) = "مصوب " & sal.ToString
                        WkSt.cells(2, 4) = "اصلاحیه پیشنهادی " & sal.ToString
                        WkSt.cells(2, 5) = "اصلاحیه مصوب " & sal.ToString


                        ' Sheet row r1 takes dt row r1 - 3 and sheet column c1 + 1 takes dt column
                        ' c1, so the first result row lands in row 3, columns 1 to 5.
                        For r1 As Integer = 3 To dt.Rows.Count + 2
                            For c1 As Integer = 0 To dt.Columns.Count() - 1
                                If c1 < 2 Then
                                    ' For NoeMali 3 before 1399, the title comes from
                                    ' set_data.NameDaramad of the trimmed code in column 0 instead
                                    ' of name_t2.
                                    If c1 = 1 And set_narmafzar.NoeMali = 3 And set_data.salmali < 1399 Then
                                        WkSt.cells(r1, c1 + 1) = set_data.NameDaramad(dt.Rows(r1 - 3).Item(0).ToString.Trim)
                                    Else
                                        WkSt.cells(r1, c1 + 1) = dt.Rows(r1 - 3).Item(c1)
                                    End If
                                Else
                                    ' Amounts are parsed with Val, so non-numeric text gives 0.
                                    ' Each value is divided by tagsim and multiplied by zarb, and
                                    ' Math.Round rounds halves to even. For example, 2500 with
                                    ' tagsim 1000 and zarb 1 gives 2.5, written as 2.
                                    WkSt.cells(r1, c1 + 1) = Math.Round(Val(dt.Rows(r1 - 3).Item(c1).ToString) / tagsim * zarb)
                                End If
                            Next
                        Next

                        WkSt = Nothing
                        ' AutoFit runs on the active sheet after all values are written, so widths
                        ' fit the final contents.
                        Excel.Columns.AutoFit()
                        Excel.Rows.AutoFit()
                        Try
                            ' A path longer than 3 characters gets a trailing separator, while a
                            ' drive root already has one. On later iterations the path already
                            ' ends in "\", so none is added.
                            If Len(FolderBrowserDialog1.SelectedPath) > 3 Then
                                If Not FolderBrowserDialog1.SelectedPath.EndsWith("\") Then FolderBrowserDialog1.SelectedPath = FolderBrowserDialog1.SelectedPath & "\"
                            End If
                            ' The file name is name_dy with its leading literal prefix and any
                            ' slashes or backslashes removed, so it cannot point into a subfolder.
                            ' The fixed suffix with NoeShahr and sal and the .xlsx extension
                            ' follow.
                            Excel.ActiveWorkbook.SaveAs(FolderBrowserDialog1.SelectedPath & Trim(data_code_a.Rows(i).Item(5).ToString).Replace("دهیاری ", "").Replace("/", "").Replace("\", "") & " - اصلاحيه درآمد " & NoeShahr & " سال " & sal.ToString & ".xlsx")
                        Catch ex As Exception
                            ' A failed save is only recorded. The workbook is still closed and the
                            ' loop goes on with the remaining rows.
                            conteroller = False
                        End Try

                        ' Closing without saving avoids a prompt after a failed save. Quit and
                        ' GC.Collect release this Excel instance before the next row starts a new
                        ' one.
                        Excel.ActiveWorkbook.Close(False)
                        Excel.Quit()
                        Excel = Nothing
                        GC.Collect()
                        System.Threading.Thread.CurrentThread.CurrentCulture = culture
                    End If
                Next
                ' Restoring only happens inside the confirmed-dialog branch. This returns set_data
                ' to the selection it held before the export.
                set_data.code_a = code_a
                set_data.code_sh = code_sh
                set_data.code_b = code_b
                set_data.code_da = code_da
                set_data.code_dy = code_dy
                set_data.id_salmali = salmali
            End If
        End If
        ' conteroller stays True unless a save failed.
        If conteroller = False Then
            Call Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            Call Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        End If
    End Sub

End Class
