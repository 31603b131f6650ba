' Exports budget figures to Excel, writing one workbook for each registered row of the dehyari
' table into a folder the user picks. For each row, the row's codes are copied into the shared
' set_data fields, and the matching sal_mali year id is looked up. The budget rows for that id are
' then read, written under two header rows and saved under a name built from name_dy. The set_data
' values are saved before the loop and restored after it. One flag collects SaveAs failures, and a
' single message reports the result at the end.
Option Compare Text

Imports System.Globalization
Imports Microsoft.Office.Interop

Partial Public Class Frm_ExportToexcelBodje1
    Inherits System.Windows.Forms.Form

    Friend WithEvents R5 As System.Windows.Forms.RadioButton

    Dim sal As Integer
   
    Public Sub R_5_6A()
        ' Clearing SelectedPath opens the dialog with no folder preselected; the save steps later
        ' append a backslash to this same property in place.
        Me.FolderBrowserDialog1.SelectedPath = ""
        ' Only a failed SaveAs sets this to False; skipped rows, an empty dehyari result or a
        ' cancelled dialog still end with the success message.
        Dim islabwell As Boolean = True
        Dim daht As New DataTable
        daht = objDbfunctions.FunQry("SELECT         code_a, code_sh, code_b, code_da, code_dy,name_dy  FROM            dehyari  WHERE       (sabt = '1') ", ClsFunction.DataType.DataTable)

        If daht.Rows.Count > 0 Then
            If Me.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The loop overwrites these set_data codes with each row's values, so the
                ' originals are kept here and put back after the loop.
                Dim code_a As String = set_data.code_a
                Dim code_sh As String = set_data.code_sh
                Dim code_b As String = set_data.code_b
                Dim code_da As String = set_data.code_da
                Dim code_dy As String = set_data.code_dy


                ' id_salmali changes only when a sal_mali match is found, so a row with no match
                ' reuses the id left by the previous row.
                Dim Id_salmali As String = set_data.id_salmali

                ' Columns are read by position: 0 to 4 are the codes and 5 (name_dy) supplies the
                ' file name.
                For i As Integer = 0 To daht.Rows.Count - 1

                    set_data.code_a = Trim(daht.Rows(i)(0).ToString)
                    set_data.code_sh = Trim(daht.Rows(i)(1).ToString)
                    set_data.code_b = Trim(daht.Rows(i)(2).ToString)
                    set_data.code_da = Trim(daht.Rows(i)(3).ToString)
                    set_data.code_dy = Trim(daht.Rows(i)(4).ToString)

                    Dim dastm As New DataTable

                    ' The year record is found by its start date, formed as salmali plus "/01/01";
                    ' for example, 1400 gives shoro '1400/01/01'.
                    dastm = objDbfunctions.FunQry("select code from  sal_mali   where shoro='" & set_data.salmali & "/01/01' and code_a='" & set_data.code_a & "'  and " & _
                    "code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                    If dastm.Rows.Count > 0 Then
                        ' Val yields 0 for non-numeric text, so CInt never fails on this value.
                        set_data.id_salmali = CInt(Val(dastm.Rows(0)(0).ToString))
                    End If


                    Dim code_g_kh1 As String

                    ' A checked R5 filters code_k '1' and otherwise '2'; the same test later picks
                    ' the file-name suffix.
                    If Me.R5.Checked Then
                        code_g_kh1 = " and (code_g='" & CodeGHazine & "' and code_k='1' ) "

                    Else
                        code_g_kh1 = " and (code_g='" & CodeGHazine & "' and code_k='2' ) "
                    End If

                    ' The fill loop depends on this column order: the first two columns are copied
                    ' as they are, and the three amount columns are scaled.
                    Dim str_select As String = "select code_h,name_t2,mab_mosavab,mab_motamem_p as mab1,mab_motamem from budje_pishnahadi_hazinejari_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & code_g_kh1 & "   order by code_h"



                    Dim datq4 As New DataTable

                    datq4 = objDbfunctions.FunQry(str_select, ClsFunction.DataType.DataTable)

                    ' A row with no budget data produces no workbook, and the culture has not been
                    ' switched yet at this point.
                    If datq4.Rows.Count < 1 Then Continue For

                    ' The current culture is kept so it can be restored once this row's workbook
                    ' is saved and closed.
                    Dim actcult As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                    System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

                    Dim xlApp As Excel.ApplicationClass
                    xlApp = New Excel.ApplicationClass
                    xlApp.UserControl = True
                    ' Add a new workbook.
                    xlApp.Workbooks.Add()

                    Dim sht As Object = xlApp.Sheets(1)

                    ' Row 1 holds fixed column keys, and row 2 holds the display titles with sal
                    ' appended, so data starts at row 3.
                    sht.cells(1, 1) = "BgtCode_Level3"
                    sht.cells(1, 2) = "BgtTitle_Level3"

                    sht.cells(1, 3) = "MosavabeSale"
                    sht.cells(1, 4) = "Eslahie"
                    sht.cells(1, 5) = "EslahieMosavab"

                    sht.cells(2, 1) = "کد جزء"
                    sht.cells(2, 2) = "عنوان جزء"
                    sht.cells(2, 3) = "مصوب " & sal.ToString
                    sht.cells(2, 4) = "اصلاحیه پیشنهادی " & sal.ToString
                    sht.cells(2, 5) = "اصلاحیه مصوب " & sal.ToString

                    ' j is the sheet row and j - 3 the datq4 row, so datq4 row 0 lands on sheet
                    ' row 3; sheet column k + 1 matches datq4 column k.
                    For j As Integer = 3 To datq4.Rows.Count + 2  'satr
                        For k As Integer = 0 To datq4.Columns.Count - 1 'soton

                            If k < 2 Then
                                ' For NoeMali 3 and a year before 1399, the title column is
                                ' replaced by NameHazineEdari looked up with the trimmed code_h.
                                If k = 1 And set_narmafzar.NoeMali = 3 And set_data.salmali < 1399 Then


                                    sht.cells(j, k + 1) = set_data.NameHazineEdari(datq4.Rows(j - 3).Item(0).ToString.Trim)

                                Else


                                    sht.cells(j, k + 1) = datq4.Rows(j - 3).Item(k)
                                End If


                            Else
                                ' The amount is Val of its text, divided by tagsim and multiplied
                                ' by zarb, then Math.Round to even; for example, 2500000 / 1000 *
                                ' 1 gives 2500.
                                sht.cells(j, k + 1) = Math.Round(Val(datq4.Rows(j - 3).Item(k).ToString) / tagsim * zarb)
                            End If

                        Next
                    Next

                    sht = Nothing
                    ' AutoFit through xlApp acts on the active sheet of the new workbook.
                    xlApp.Columns.AutoFit()
                    xlApp.Rows.AutoFit()
                    If Me.R5.Checked Then

                        Try

                            If Len(Me.FolderBrowserDialog1.SelectedPath) > 3 Then
                                ' SelectedPath is changed in place, so a backslash is appended
                                ' only when it does not already end with one.
                                ' Paths of 3 characters or fewer, such as a drive root, are left
                                ' as they are.
                                If Not Me.FolderBrowserDialog1.SelectedPath.EndsWith("\") Then Me.FolderBrowserDialog1.SelectedPath &= "\"
                            End If
                            ' The file name is the trimmed name_dy with a fixed prefix word and
                            ' any slashes removed, so it cannot point into a subfolder, followed
                            ' by a fixed suffix, sal and .xlsx.
                            xlApp.ActiveWorkbook.SaveAs(Me.FolderBrowserDialog1.SelectedPath & Trim(daht.Rows(i).Item(5).ToString).Replace("دهیاری ", "").Replace("دهیاری ", "").Replace("/", "").Replace("\", "") & " - اصلاحيه خدمات اداري سال " & sal.ToString & ".xlsx")
                        Catch ex As Exception
                            ' Any save exception marks the run as failed.
                            islabwell = False
                        End Try

                    Else

                        Try
                            If Len(Me.FolderBrowserDialog1.SelectedPath) > 3 Then
                                If Not Me.FolderBrowserDialog1.SelectedPath.EndsWith("\") Then Me.FolderBrowserDialog1.SelectedPath &= "\"
                            End If
                            ' This is the same name pattern, but the suffix includes NoeShahr.
                            xlApp.ActiveWorkbook.SaveAs(Me.FolderBrowserDialog1.SelectedPath & Trim(daht.Rows(i).Item(5).ToString).Replace("دهیاری ", "").Replace("/", "").Replace("\", "") & " - اصلاحيه خدمات " & NoeShahr & " سال " & sal.ToString & ".xlsx")
                        Catch ex As Exception
                            islabwell = False
                        End Try
                    End If
                    ' Close(False) runs whether or not SaveAs succeeded and discards unsaved
                    ' changes; Quit and GC.Collect then release this row's Excel instance.
                    xlApp.ActiveWorkbook.Close(False)
                    xlApp.Quit()
                    xlApp = Nothing

                    GC.Collect()
                    System.Threading.Thread.CurrentThread.CurrentCulture = actcult

                Next

                ' The caller's selection is restored only after every row has been processed.
                set_data.code_a = code_a
                set_data.code_sh = code_sh
                set_data.code_b = code_b
                set_data.code_da = code_da
                set_data.code_dy = code_dy

                set_data.id_salmali = Id_salmali

            End If
        End If

        ' One message covers the whole run: the error text if any save failed, otherwise the
        ' success text.
        If islabwell = False Then
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام نشد", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.None, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.None, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        End If

    End Sub
  
End Class
