' Prints payment slips, either for every ticked row of GridEX1 or for the single slip held in the
' form's text boxes. Both paths first ask the samat table whether the current unit codes (code_a,
' code_sh, code_b, code_da, code_dy) carry NoeChapFish = '1'. If they do, a Fish2 Crystal report
' is filled with the amount spelled out through Form_ChapFish.Three and Adad, a padded slip code,
' the company address and an itemized list of income lines. Otherwise Form_ChapFish's fields are
' loaded and its print() is called. The grid path sends each report straight to the printer, while
' print() shows it in Form_gozaresh.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form_Kh_Fish
    Inherits System.Windows.Forms.Form

    Private Sub ChapBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChapBtn.Click
        Try
            ' Pending grid edits are committed first so the checkbox values read below are
            ' current; any error from this is ignored.
            GridEX1.UpdateData()
        Catch ex As Exception
        End Try
        ' An empty grid gets the same "not selected" error as a grid with nothing ticked.
        If GridEX1.RowCount < 1 Then
            Pmsgbox.ShowMessage(1, "فیش مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        Dim cheked As Boolean = False
        ' Scans every row, not stopping at the first tick. Setting GridEX1.Row moves the current
        ' row, so CurrentRow is what is read, and the grid is left on its last row.
        For i As Integer = 0 To GridEX1.RowCount - 1
            GridEX1.Row = i
            If Convert.ToBoolean(GridEX1.CurrentRow.Cells(0).Value) Then
                cheked = True
            End If

        Next
        If cheked = False Then
            Pmsgbox.ShowMessage(1, "فیش مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        ' Only a No answer cancels, returning focus to Tdate; any other result goes on to print.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فیشهای انتخابی چاپ شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Tdate.Focus()
            Return
        End If

        Dim Dt As New DataTable, dtSazman As New DataTable
        ' Queried once per click, so every ticked row takes the same branch below: Fish2 when a
        ' matching samat row exists, Form_ChapFish otherwise.
        Dt = CType(objDbfunctions.FunQry(" select NoeChapFish  from samat  where  NoeChapFish='1' and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable), DataTable)
        dtSazman = CType(objDbfunctions.FunQry_sys(" select * from Address_shercat where id_shercat ='" & set_data.id_shercat & "' ", ClsFunction.DataType.DataTable), DataTable)

        Dim Adresssazman As String = ""
        ' The address comes from the first matching Address_shercat row and stays empty when there
        ' is none.
        If dtSazman.Rows.Count > 0 Then
            Adresssazman = Trim(dtSazman.Rows(0)("address").ToString())
        End If
        ' Second pass: each ticked row is printed in grid order, one report per row.
        For i As Integer = 0 To GridEX1.RowCount - 1
            GridEX1.Row = i
            If Convert.ToBoolean(GridEX1.CurrentRow.Cells(0).Value) Then
                If Dt.Rows.Count > 0 Then


                    Dim Objreport As New Fish2

                    Dim Abargh As String

                    Dim Mab As Integer
                    ' Val reads the leading number in the cell text. Assigning the Double to
                    ' Integer throws OverflowException for amounts beyond Integer range, and
                    ' nothing in this handler catches it.
                    Mab = Val(GridEX1.CurrentRow.Cells(4).Value.ToString.Trim)


                    ' Trim turns Mab into its digit string. For 1250300, the last three digits
                    ' "300" go to Three, and "1250" & "000" = "1250000" goes to Adad. Amounts of
                    ' one to three digits go to Three alone.
                    If Len(Trim(Mab)) > 3 Then

                        ' When Three yields blank text for the last three digits, only the
                        ' thousands part is used; otherwise the two parts are joined with " و ".
                        If Trim(Form_ChapFish.Three(CInt(Mid(Trim(Mab), Len(Trim(Mab)) - 2, 3)))) = "" Then
                            Abargh = Form_ChapFish.Adad(Mid(Trim(Mab), 1, Len(Trim(Mab)) - 3) & "000") & " ریال"
                        Else
                            Abargh = Form_ChapFish.Adad(Mid(Trim(Mab), 1, Len(Trim(Mab)) - 3) & "000") & " و " & Form_ChapFish.Three(CInt(Mid(Trim(Mab), Len(Trim(Mab)) - 2, 3))) & " ریال"
                        End If

                    Else
                        Abargh = Form_ChapFish.Three(CInt(Trim(Mab))) & " ریال"

                    End If
                    Objreport.SetParameterValue("N1", "قبض پرداخت وجه به حساب " & set_data.name_shercat)

                    Objreport.SetParameterValue("Mabh", Abargh)
                    ' Maba receives the cell text as it stands, while Mabh receives the
                    ' spelled-out form.
                    Objreport.SetParameterValue("Maba", GridEX1.CurrentRow.Cells(4).Value.ToString.Trim)
                    Objreport.SetParameterValue("s", set_data.name_karbar.Replace("کاربر : ", "صادر کننده "))
                    Objreport.SetParameterValue("SG", "")
                    Objreport.SetParameterValue("SP", "")

                    Dim CodeK As String = ""
                    ' CodeK is built only for ids shorter than four characters, padded with zeros
                    ' to four after salmali minus its first character. Salmali "5678" with id
                    ' "345" gives "678" & "0" & "345" = "6780345". An id of four or more
                    ' characters leaves CodeK empty.
                    If Len((GridEX1.CurrentRow.Cells(2).Value.ToString.Trim)) < 4 Then
                        For j = 1 To 4 - Len((GridEX1.CurrentRow.Cells(2).Value.ToString.Trim))
                            CodeK &= "0"
                        Next
                        CodeK = Mid(set_data.salmali, 2) & CodeK & (GridEX1.CurrentRow.Cells(2).Value.ToString.Trim)
                    End If
                    Objreport.SetParameterValue("CodeK", CodeK)

                    Objreport.SetParameterValue("DateS", GridEX1.CurrentRow.Cells(3).Value.ToString.Trim)
                    Objreport.SetParameterValue("RamzR", "")
                    Objreport.SetParameterValue("NmaePay", GridEX1.CurrentRow.Cells(9).Value.ToString.Trim)
                    Objreport.SetParameterValue("Adress", Adresssazman)
                    Objreport.SetParameterValue("Shaeh", GridEX1.CurrentRow.Cells(10).Value.ToString.Trim)

                    Dim Dtdaramad As New DataTable
                    ' Fetches this slip's income lines by joining the account table to FishDaramad
                    ' on fiscal year, the full account code chain and the unit codes. The id's
                    ' apostrophes are doubled. The result is ordered by account code, giving
                    ' columns code_hv, name_hv and mablag_chek as items 0 to 2.
                    Dtdaramad = CType(objDbfunctions.FunQry(" SELECT        serch_hasab_vabaste.code_hv,  serch_hasab_vabaste.name_hv,  FishDaramad.mablag_chek  " &
                              "FROM            serch_hasab_vabaste INNER JOIN  FishDaramad ON serch_hasab_vabaste.salmali = FishDaramad.salmali AND serch_hasab_vabaste.code_g = FishDaramad.code_g_daramad AND " &
                              " serch_hasab_vabaste.code_k = FishDaramad.code_k_daramad AND serch_hasab_vabaste.code_m = FishDaramad.code_m_daramad AND    " &
                              " serch_hasab_vabaste.code_t = FishDaramad.code_t_daramad AND serch_hasab_vabaste.code_t2 = FishDaramad.code_t2_daramad AND    " &
                              " serch_hasab_vabaste.code_a = FishDaramad.code_a AND serch_hasab_vabaste.code_sh = FishDaramad.code_sh AND   " &
                              " serch_hasab_vabaste.code_b = FishDaramad.code_b AND serch_hasab_vabaste.code_da = FishDaramad.code_da AND    " &
                              " serch_hasab_vabaste.code_dy = FishDaramad.code_dy AND serch_hasab_vabaste.code_groh = FishDaramad.code_gv_daramad AND    " &
                              " serch_hasab_vabaste.code_zirgroh = FishDaramad.code_zv_daramad" &
                              " where FishDaramad.id='" & GridEX1.CurrentRow.Cells(2).Value.ToString.Trim.Replace("'", "''") & "'  and serch_hasab_vabaste.salmali=" + Trim(set_data.id_salmali.ToString) + " and serch_hasab_vabaste.code_a='" + code_a + "'  and serch_hasab_vabaste.code_sh='" + code_sh + "' and serch_hasab_vabaste.code_b='" + code_b + "' and serch_hasab_vabaste.code_da='" + code_da + "' and serch_hasab_vabaste.code_dy='" + code_dy + "' " &
                              " order by serch_hasab_vabaste.code_g,serch_hasab_vabaste.code_k,serch_hasab_vabaste.code_m,serch_hasab_vabaste.code_t,serch_hasab_vabaste.code_t2,serch_hasab_vabaste.code_groh,serch_hasab_vabaste.code_zirgroh",
                    ClsFunction.DataType.DataTable), DataTable)
                    Dim Avarez1 As String = ""
                    Dim Avarez2 As String = ""
                    Dim Avarez3 As String = ""


                    ' With no income rows the three strings stay empty and no total line is added.
                    If Dtdaramad.Rows.Count > 0 Then

                        Dim j As Integer = 0
                        Dim Mablagh As Decimal = 0
                        ' Builds three parallel newline-separated columns, so line n of each comes
                        ' from result row n, while Mablagh keeps a Decimal running total.
                        For j = 0 To Dtdaramad.Rows.Count - 1

                            ' A row that throws is skipped. Here the formatted amount is computed
                            ' before anything is added, so a failure on it leaves the total and
                            ' all three columns untouched.
                            Try
                                ' N0 applies the current culture's digit grouping with no
                                ' decimals, e.g. 1250300 becomes "1,250,300" under an English
                                ' culture.
                                Dim Mablagh3 As String = Val(Dtdaramad.Rows(j).Item(2)).ToString("N0").Trim
                                Mablagh += Val(Dtdaramad.Rows(j).Item(2).ToString.Trim)
                                If j = 0 Then
                                    Avarez1 = Dtdaramad.Rows(j).Item(0).ToString.Trim
                                    Avarez2 = Dtdaramad.Rows(j).Item(1).ToString.Trim
                                    Avarez3 = Mablagh3
                                Else
                                    Avarez1 &= vbCrLf & Dtdaramad.Rows(j).Item(0).ToString.Trim
                                    Avarez2 &= vbCrLf & Dtdaramad.Rows(j).Item(1).ToString.Trim
                                    Avarez3 &= vbCrLf & Mablagh3
                                End If
                            Catch ex As Exception

                            End Try


                        Next
                        ' Below the lines, the name and amount columns get separators of different
                        ' lengths, then the total label and the total. The code column gets
                        ' neither. Amounts 1000 and 2500 give a total of 3,500.
                        Avarez2 &= vbCrLf & "______________________"
                        Avarez3 &= vbCrLf & "_______________"
                        Avarez2 &= vbCrLf & "              جمع کل   "
                        Avarez3 &= vbCrLf & Mablagh.ToString("N0")

                    End If
                    ' Parameter names are shifted: Avarez2 feeds "Avarez" and Avarez3 feeds
                    ' "Avarez2".
                    Objreport.SetParameterValue("Avarez1", Avarez1)
                    Objreport.SetParameterValue("Avarez", Avarez2)
                    Objreport.SetParameterValue("Avarez2", Avarez3)


                    ' One copy, collated, pages 1 to 1000. The report is closed and disposed here,
                    ' so each row's report is released before the next is built.
                    Objreport.PrintToPrinter(1, True, 1, 1000)
                    Objreport.Close()
                    Objreport.Dispose()

                Else
                    ' Non-Fish2 path: NoePrint is cleared while the fields load from cells 12 to
                    ' 17, 4 and 9, and is set True only after all of them are filled.
                    Form_ChapFish.NoePrint = False
                    Form_ChapFish.TextBox1.Text = ""
                    Form_ChapFish.TextBox1.Text = GridEX1.CurrentRow.Cells(12).Value.ToString.Trim
                    Form_ChapFish.TextBox2.Text = ""
                    Form_ChapFish.code_g = Val(GridEX1.CurrentRow.Cells(13).Value.ToString.Trim)
                    Form_ChapFish.code_k = Val(GridEX1.CurrentRow.Cells(14).Value.ToString.Trim)
                    Form_ChapFish.code_m = Val(GridEX1.CurrentRow.Cells(15).Value.ToString.Trim)
                    Form_ChapFish.code_t = Val(GridEX1.CurrentRow.Cells(16).Value.ToString.Trim)
                    Form_ChapFish.code_t2 = Val(GridEX1.CurrentRow.Cells(17).Value.ToString.Trim)
                    Form_ChapFish.Mab = Val(GridEX1.CurrentRow.Cells(4).Value.ToString.Trim)
                    Form_ChapFish.Varizkonandea = GridEX1.CurrentRow.Cells(9).Value.ToString.Trim
                    Form_ChapFish.NoePrint = True

                    ' Prints through Form_ChapFish without showing it; print() below also calls
                    ' ShowDialog.
                    Form_ChapFish.print()
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same logic as the grid path, but for the single slip in the text boxes, and the Fish2 report
    ''' is previewed instead of printed. It runs without the grid checks or the confirmation prompt.
    ''' </summary>
    Private Sub print()
        Dim Dt As New DataTable, dtSazman As New DataTable
        Dt = CType(objDbfunctions.FunQry(" select NoeChapFish  from samat  where  NoeChapFish='1' and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable), DataTable)
        dtSazman = CType(objDbfunctions.FunQry_sys(" select * from Address_shercat where id_shercat ='" & set_data.id_shercat & "' ", ClsFunction.DataType.DataTable), DataTable)

        Dim Adresssazman As String = ""
        If dtSazman.Rows.Count > 0 Then
            Adresssazman = Trim(dtSazman.Rows(0)("address").ToString())
        End If
        If Dt.Rows.Count > 0 Then
            Dim Objreport As New Fish2

            Dim Abargh As String

            Dim Mab As Integer
            ' Both ASCII commas and Arabic commas "،" are stripped before Val, so "1,250,300"
            ' gives 1250300. The Integer range limit above applies here too.
            Mab = Val(TMab.Text.Replace(",", "").Replace("،", ""))


            If Len(Trim(Mab)) > 3 Then

                If Trim(Form_ChapFish.Three(CInt(Mid(Trim(Mab), Len(Trim(Mab)) - 2, 3)))) = "" Then
                    Abargh = Form_ChapFish.Adad(Mid(Trim(Mab), 1, Len(Trim(Mab)) - 3) & "000") & " ریال"
                Else
                    Abargh = Form_ChapFish.Adad(Mid(Trim(Mab), 1, Len(Trim(Mab)) - 3) & "000") & " و " & Form_ChapFish.Three(CInt(Mid(Trim(Mab), Len(Trim(Mab)) - 2, 3))) & " ریال"
                End If

            Else
                Abargh = Form_ChapFish.Three(CInt(Trim(Mab))) & " ریال"

            End If
            Objreport.SetParameterValue("N1", "قبض پرداخت وجه به حساب " & set_data.name_shercat)

            Objreport.SetParameterValue("Mabh", Abargh)
            ' Maba keeps TMab's text as typed, separators included.
            Objreport.SetParameterValue("Maba", TMab.Text.Trim)
            Objreport.SetParameterValue("s", set_data.name_karbar.Replace("کاربر : ", "صادر کننده "))
            Objreport.SetParameterValue("SG", "")
            Objreport.SetParameterValue("SP", "")

            Dim CodeK As String = ""
            ' The length is tested on the trimmed text, which is also the text appended. This
            ' gives the same padding rule as the grid path: salmali "5678" and id "12" give
            ' "6780012".
            If Len(TId.Text.Trim) < 4 Then
                For i = 1 To 4 - Len(TId.Text.Trim)
                    CodeK &= "0"
                Next
                CodeK = Mid(set_data.salmali, 2) & CodeK & TId.Text.Trim
            End If
            Objreport.SetParameterValue("CodeK", CodeK)

            ' Tdate's text is passed untrimmed, unlike the other text box values.
            Objreport.SetParameterValue("DateS", Tdate.Text)
            Objreport.SetParameterValue("RamzR", "")
            Objreport.SetParameterValue("NmaePay", TvarizKonande.Text.Trim)
            Objreport.SetParameterValue("Adress", Adresssazman)
            Objreport.SetParameterValue("Shaeh", Tsharh.Text.Trim)

            Dim Dtdaramad As New DataTable
            Dtdaramad = CType(objDbfunctions.FunQry(" SELECT        serch_hasab_vabaste.code_hv,  serch_hasab_vabaste.name_hv,  FishDaramad.mablag_chek  " &
            "FROM            serch_hasab_vabaste INNER JOIN  FishDaramad ON serch_hasab_vabaste.salmali = FishDaramad.salmali AND serch_hasab_vabaste.code_g = FishDaramad.code_g_daramad AND " &
            " serch_hasab_vabaste.code_k = FishDaramad.code_k_daramad AND serch_hasab_vabaste.code_m = FishDaramad.code_m_daramad AND    " &
            " serch_hasab_vabaste.code_t = FishDaramad.code_t_daramad AND serch_hasab_vabaste.code_t2 = FishDaramad.code_t2_daramad AND    " &
            " serch_hasab_vabaste.code_a = FishDaramad.code_a AND serch_hasab_vabaste.code_sh = FishDaramad.code_sh AND   " &
            " serch_hasab_vabaste.code_b = FishDaramad.code_b AND serch_hasab_vabaste.code_da = FishDaramad.code_da AND    " &
            " serch_hasab_vabaste.code_dy = FishDaramad.code_dy AND serch_hasab_vabaste.code_groh = FishDaramad.code_gv_daramad AND    " &
            " serch_hasab_vabaste.code_zirgroh = FishDaramad.code_zv_daramad" &
            " where FishDaramad.id='" & TId.Text.Trim.Replace("'", "''") & "'  and serch_hasab_vabaste.salmali=" + Trim(set_data.id_salmali.ToString) + " and serch_hasab_vabaste.code_a='" + code_a + "'  and serch_hasab_vabaste.code_sh='" + code_sh + "' and serch_hasab_vabaste.code_b='" + code_b + "' and serch_hasab_vabaste.code_da='" + code_da + "' and serch_hasab_vabaste.code_dy='" + code_dy + "' " &
            " order by serch_hasab_vabaste.code_g,serch_hasab_vabaste.code_k,serch_hasab_vabaste.code_m,serch_hasab_vabaste.code_t,serch_hasab_vabaste.code_t2,serch_hasab_vabaste.code_groh,serch_hasab_vabaste.code_zirgroh",
            ClsFunction.DataType.DataTable), DataTable)
            Dim Avarez1 As String = ""
            Dim Avarez2 As String = ""
            Dim Avarez3 As String = ""


            If Dtdaramad.Rows.Count > 0 Then

                Dim j As Integer = 0
                Dim Mablagh As Decimal = 0
                For j = 0 To Dtdaramad.Rows.Count - 1

                    Try
                        ' In this loop the amount is added to the total before the text lines are
                        ' appended, the reverse of the grid loop's order.
                        Mablagh += Val(Dtdaramad.Rows(j).Item(2).ToString.Trim)
                        If j = 0 Then
                            Avarez1 = Dtdaramad.Rows(j).Item(0).ToString.Trim
                            Avarez2 = Dtdaramad.Rows(j).Item(1).ToString.Trim
                            Avarez3 = Val(Dtdaramad.Rows(j).Item(2)).ToString("N0").Trim
                        Else
                            Avarez1 &= vbCrLf & Dtdaramad.Rows(j).Item(0).ToString.Trim
                            Avarez2 &= vbCrLf & Dtdaramad.Rows(j).Item(1).ToString.Trim
                            Avarez3 &= vbCrLf & Val(Dtdaramad.Rows(j).Item(2)).ToString("N0").Trim
                        End If
                    Catch ex As Exception

                    End Try


                Next
                Avarez2 &= vbCrLf & "______________________"
                Avarez3 &= vbCrLf & "_______________"
                Avarez2 &= vbCrLf & "              جمع کل   "
                Avarez3 &= vbCrLf & Mablagh.ToString("N0")

            End If
            Objreport.SetParameterValue("Avarez1", Avarez1)
            Objreport.SetParameterValue("Avarez", Avarez2)
            Objreport.SetParameterValue("Avarez2", Avarez3)


            ' The report is shown modally in Form_gozaresh's viewer; printing is left to the
            ' viewer.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Objreport
            Form_gozaresh.ShowDialog()

        Else
            ' Uses the form's bank text boxes and code_gb…code_t2b fields instead of grid cells.
            ' TextBox2 gets the bank name here, whereas the grid path blanks it.
            Form_ChapFish.NoePrint = False
            Form_ChapFish.TextBox1.Text = ""
            Form_ChapFish.TextBox1.Text = TIdBank.Text.Trim
            Form_ChapFish.TextBox2.Text = TNameBank.Text.Trim
            Form_ChapFish.code_g = code_gb
            Form_ChapFish.code_k = code_kb
            Form_ChapFish.code_m = code_mb
            Form_ChapFish.code_t = code_tb
            Form_ChapFish.code_t2 = code_t2b
            Form_ChapFish.Mab = Val(TMab.Text.Replace(",", "").Replace("،", ""))
            Form_ChapFish.Varizkonandea = TvarizKonande.Text.Trim

            ' print() is called before ShowDialog, so Form_ChapFish opens with its fields already
            ' loaded.
            Form_ChapFish.print()
            Form_ChapFish.ShowDialog()

        End If

    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        ' Hands the whole grid to the shared Excel export routine, with an empty second argument.
        ClsFunction.ExportToExcelDgGridEXKoli(GridEX1, "")
    End Sub

    Private Sub PrintToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripButton.Click
        ' Prints the slip currently entered in the text boxes.
        print()
    End Sub
End Class
