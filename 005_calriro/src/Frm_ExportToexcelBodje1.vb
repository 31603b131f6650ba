' Exports one Excel workbook of proposed and approved development-expense budget amounts for each
' village whose dehyari row has sabt = '1', saving every workbook into a single folder the user
' picks. For each village, R_3A points the shared set_data codes at that village and finds its
' fiscal year. It then lists its code_g = CodeGHazine, code_k = 3 accounts and sums their budget
' amounts into a six-column table. That table is written through Excel interop. The caller's
' set_data codes and fiscal-year id are saved before the loop and restored after it.
Option Compare Text

Imports ir.pridazo.netlib.Common.VB
Imports ir.pridazo.netlib.Cls
Imports ir.pridazo.netlib.DataBaseControl.VB
Imports ir.pridazo.netlib.XControl.VB
Imports System.Globalization
Imports Janus.Windows.GridEX
Imports System.Threading

Partial Public Class Frm_ExportToexcelBodje1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chosen once per run; its SelectedPath is the save folder for every village's workbook and
    ''' may gain a trailing backslash during the loop.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    ''' <summary>
    ''' Divisor applied to every summed amount before it is written to Excel.
    ''' </summary>
    Private tagsim As Integer
    ''' <summary>
    ''' Multiplier applied after dividing by tagsim, so written amounts are Round(sum / tagsim *
    ''' zarb).
    ''' </summary>
    Private zarb As Integer

''' <summary>
''' Cancelling the folder dialog skips the loop, leaves TavanAdd True, and still ends with the
''' success message.
''' </summary>
Private Sub R_3A()


        FolderBrowserDialog1.SelectedPath = ""
        Dim DtHoze As DataTable
        ' Any save error clears this flag. Any other
        ' outcome, including having no villages at all, ends with the success message.
        Dim TavanAdd As Boolean = True
        DtHoze = New DataTable
        ' Only registered villages (sabt = '1') are exported; column 5, name_dy, later becomes the
        ' file name.
        DtHoze = objDbfunctions.FunQry("SELECT         code_a, code_sh, code_b, code_da, code_dy,name_dy  FROM            dehyari  WHERE       (sabt = '1') ", ClsFunction.DataType.DataTable)


        If DtHoze.Rows.Count > 0 Then
            If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
                Dim code_a As String = set_data.code_a
                Dim code_sh As String = set_data.code_sh
                Dim code_b As String = set_data.code_b
                Dim code_da As String = set_data.code_da
                Dim Code_dy As String = set_data.code_dy
                Dim salmalytmp As String = set_data.id_salmali
                For k As Integer = 0 To DtHoze.Rows.Count - 1
                    ' Later queries and the set_data.NameHazineOmrani lookup read these shared
                    ' codes, so they must point at the current village before anything else runs.
                    set_data.code_a = Trim(DtHoze.Rows(k)(0).ToString)
                    set_data.code_sh = Trim(DtHoze.Rows(k)(1).ToString)
                    set_data.code_b = Trim(DtHoze.Rows(k)(2).ToString)
                    set_data.code_da = Trim(DtHoze.Rows(k)(3).ToString)
                    set_data.code_dy = Trim(DtHoze.Rows(k)(4).ToString)


                    Dim dtSalmaly As New DataTable
                    ' Picks the fiscal year that starts on salmali/01/01 for this village. If no
                    ' row matches, the village is skipped.
                    dtSalmaly = objDbfunctions.FunQry("select code from  sal_mali   where shoro='" & set_data.salmali & "/01/01' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtSalmaly.Rows.Count > 0 Then
                        set_data.id_salmali = Val(dtSalmaly.Rows(0)(0).ToString)
                    Else
                        GoTo jump
                    End If

                    Dim dt As New DataTable
                    Dim ttfe_kh As String = ""

                    ' For fiscal year 1396, the account with code_h 35070 is left out of both
                    ' account-list queries.
                    If set_data.salmali = 1396 Then
                        ttfe_kh = " and code_h<>'35070'"


                    End If
                    ' Before 1397, the account list comes from the chart of any fiscal year
                    ' starting in 1397 for the same code_da and code_dy. An empty result falls
                    ' back to the query at h. From 1397 on, control falls straight into h.
                    If set_data.salmali < 1397 Then

                        dt = objDbfunctions.FunQry("select code_h,name_t,code_g,code_k,code_m,code_t from tafsili_hasab where  salmali   in ( select code from sal_mali where  substring(shoro,1,4)=1397  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) " + ttfe_kh + "      and (code_g='" & CodeGHazine & "' and code_k=3 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count() < 1 Then
                            GoTo h
                        End If
                        GoTo h2

                    End If
h:
                    dt = objDbfunctions.FunQry("select code_h,name_t,code_g,code_k,code_m,code_t from tafsili_hasab where  salmali=" + Trim(set_data.id_salmali) + "    " + ttfe_kh + "  and (code_g='" & CodeGHazine & "' and code_k=3 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
h2:

                    If dt.Rows.Count() < 0 Then
                        GoTo jump
                    End If

                    Dim dttmpexcel As New DataTable
                    Dim dt_Amliat As New DataTable
                    Dim dtPayan As New DataTable
                    Dim dtServiz As New DataTable
                    Dim Dtsarane As New DataTable
                    Dim SalmalyRe_Fr1 As Double
                    ' The fiscal year's end date supplies the year used in headers and the file
                    ' name; if no row is found, SalmalyRe_Fr1 stays 0.
                    Dtsarane = objDbfunctions.FunQry(" select payan from sal_mali where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If Dtsarane.Rows.Count > 0 Then
                        ' For example, a payan of "1398/12/29" gives 1398.
                        SalmalyRe_Fr1 = Val(Mid(Dtsarane.Rows(0)(0).ToString, 1, 4))
                    End If

                    dttmpexcel.Columns.Add("A1", GetType(String))
                    dttmpexcel.Columns.Add("A2", GetType(String))
                    dttmpexcel.Columns.Add("A3", GetType(String))
                    dttmpexcel.Columns.Add("A4", GetType(String))
                    dttmpexcel.Columns.Add("A5", GetType(String))
                    dttmpexcel.Columns.Add("A6", GetType(String))
                    Dim sumtashyli As Double = 0
                    Dim sumomrani As Double = 0
                    Dim sumE As Double = 0
                    Dim sumO As Double = 0
                    ' Columns A1–A6 hold the account code, title, two zero-valued sums, the
                    ' pi_etabar_pishnahadi total and the ms_etabar_pishnahadi total, in that
                    ' order.
                    Dim Field7 As String = ("ms_etabar_pishnahadi")
                    For i As Double = 0 To dt.Rows.Count - 1


                        ' Sums both amount columns over rows with a non-empty ms_manbae_tamin for
                        ' this account. Each code goes through Val first, so "03" is matched as
                        ' '3'.
                        dt_Amliat = objDbfunctions.FunQry("select sum(ms_etabar_pishnahadi),sum(pi_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin  where ms_manbae_tamin <>'' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g='" & Val(dt.Rows(i)("code_g").ToString) & "' and code_k='" & Val(dt.Rows(i)("code_k").ToString) & "' and code_m='" & Val(dt.Rows(i)("code_m").ToString) & "'  and code_t='" & Val(dt.Rows(i)("code_t").ToString) & "'  ", ClsFunction.DataType.DataTable)
                        If dt_Amliat.Rows.Count > 0 Then
                            Try
                                ' With tagsim 10 and zarb 1, a sum of 12345 becomes 1234.5, which
                                ' Math.Round rounds to 1234 because midpoints go to the even
                                ' neighbour.
                                sumE = Math.Round(Val(dt_Amliat.Rows(0)(1).ToString) / tagsim * zarb)
                            Catch ex As Exception


                            End Try
                            Try
                                sumO = Math.Round(Val(dt_Amliat.Rows(0)(0).ToString) / tagsim * zarb)
                            Catch ex As Exception


                            End Try

                        End If

                        ' sumE and sumO are declared outside this loop and are only reassigned
                        ' when dt_Amliat has a row.
                        dttmpexcel.Rows.Add(Trim(dt.Rows(i)(0).ToString), Trim(dt.Rows(i)(1).ToString), sumtashyli, sumomrani, sumE, sumO)
                    Next

                    ' A village with no accounts produces no workbook and leaves TavanAdd
                    ' unchanged.
                    If dttmpexcel.Rows.Count < 1 Then
                        GoTo jump
                    End If


                    Dim currentCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
                    ' The thread culture is switched to en-US only while Excel is driven, and is
                    ' restored after the workbook is closed.
                    Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

                        Dim app As New Microsoft.Office.Interop.Excel.Application

                        app.UserControl = True
                        app.Workbooks.Add()
                        Dim worksheet As Object = app.Sheets(1)

                        ' Row 1 holds fixed machine-readable column keys; row 2 holds the Persian
                        ' captions.
                        worksheet.cells(1, 1) = "BgtCode_Level3"
                        worksheet.cells(1, 2) = "BgtTitle_Level3"
                        worksheet.cells(1, 3) = "AmalkardeSale_2"
                        worksheet.cells(1, 4) = "MosavabeSale_1"
                        worksheet.cells(1, 5) = "PishbiniSale"
                        worksheet.cells(1, 6) = "MosavabeSale"

                        worksheet.cells(2, 1) = "کد جزء"
                        worksheet.cells(2, 2) = "عنوان جزء"
                    ' With SalmalyRe_Fr1 = 1398, the captions read actuals 1396, approved 1397,
                    ' proposed 1398 and approved 1398.
                    worksheet.cells(2, 3) = "وصولی قطعی " & (SalmalyRe_Fr1 - 2).ToString
                    worksheet.cells(2, 4) = "مصوب " & (SalmalyRe_Fr1 - 1).ToString
                        worksheet.cells(2, 5) = "پیشنهاد " & SalmalyRe_Fr1.ToString
                        worksheet.cells(2, 6) = "مصوب " & SalmalyRe_Fr1.ToString
                        ' Sheet row i holds table row i - 3, so data starts under the two header
                        ' rows.
                        For i As Double = 3 To dttmpexcel.Rows.Count + 2
                            For j As Integer = 0 To dttmpexcel.Columns.Count - 1
                                If (j < 2) Then

                                    ' For the title column, when NoeMali is 3 and the year is
                                    ' before 1399, the title is looked up by
                                    ' set_data.NameHazineOmrani from the row's code instead of
                                    ' name_t.
                                    If j = 1 And set_narmafzar.NoeMali = 3 And set_data.salmali < 1399 Then
                                        worksheet.cells(i, j + 1) = set_data.NameHazineOmrani(dttmpexcel.Rows(i - 3)(0).ToString.Trim)
                                    Else

                                        worksheet.cells(i, j + 1) = dttmpexcel.Rows(i - 3)(j)

                                    End If

                                Else
                                    ' Amount columns are written as rounded numbers; Val turns an
                                    ' empty or non-numeric cell into 0.
                                    worksheet.cells(i, j + 1) = Math.Round(Val(dttmpexcel.Rows(i - 3)(j).ToString))
                                End If
                            Next

                        Next
                        worksheet = Nothing
                        Try
                            ' A drive root such as "C:\" already ends in a backslash. Appending
                            ' only when missing keeps the path from doubling the separator on later villages,
                            ' since SelectedPath is reassigned here.
                            If Len(FolderBrowserDialog1.SelectedPath) > 3 Then
                                If Not FolderBrowserDialog1.SelectedPath.EndsWith("\") Then FolderBrowserDialog1.SelectedPath = FolderBrowserDialog1.SelectedPath & "\"
                            End If

                            ' The file name is the village name with "دهیاری " and any slashes
                            ' removed, followed by NoeShahr and the year. A failed save only
                            ' clears TavanAdd, and the loop goes on to the next village.
                            app.ActiveWorkbook.SaveAs(FolderBrowserDialog1.SelectedPath & Trim(DtHoze.Rows(k)(5).ToString).Replace("دهیاری ", "").Replace("/", "").Replace("\", "") & " - بودجه مصوب عمران " & NoeShahr & " سال " & SalmalyRe_Fr1.ToString & ".xlsx")
                        Catch ex As Exception
                            TavanAdd = False

                        End Try
                        ' The workbook is closed without saving again and without a prompt,
                        ' whether or not SaveAs succeeded.
                        app.ActiveWorkbook.Close(False, Type.Missing, Type.Missing)
                        app.Quit()
                        app = Nothing

                        ' Forces collection so the released Excel COM objects let the Excel
                        ' process end.
                        GC.Collect()
                        Thread.CurrentThread.CurrentCulture = currentCulture
jump:

                Next
                ' Restores the caller's village codes and fiscal-year id, which the loop overwrote
                ' for each village.
                set_data.code_a = code_a
                set_data.code_sh = code_sh
                set_data.code_b = code_b
                set_data.code_da = code_da
                set_data.code_dy = Code_dy
                set_data.id_salmali = salmalytmp
            End If
        End If

        ' A single failed save among many villages is enough to show the failure message.
        If TavanAdd = False Then
            Call Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            Call Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        End If

End Sub

End Class
