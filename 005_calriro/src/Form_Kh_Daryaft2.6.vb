' Builds and outputs the receipt printout for the current document and opens ledger dialogs from
' the form's context menu. print is the entry point: it reads the print-layout setting from the
' samat table and either fills a single daryaft report or hands off to the cheque-list layout. In
' that layout print1 fills a first page of up to six cheques, and print2 then prints further pages
' of eleven cheques each. The form-level values mab_kol, noe_chap, noe_print and chap_samat carry
' state between these routines, so print must run first to reset them. Option Compare Text makes
' string tests such as noe_print = "n" case-insensitive.
Option Compare Text
Imports System.Data
Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form

#Region "chape bedoon senad"
#Region "chape bedoon senad"
    ''' <summary>
    ''' Fills a daryaft1 report with the first six grid rows as cheque slots, plus header values
    ''' looked up from the database, then shows it in Form_gozaresh or sends it straight to the
    ''' printer, depending on noe_print.
    ''' </summary>
    Private Sub print1()
        Dim satr_akhar As Integer
        noe_chap = 1
        Dim rpt As New daryaft1
        chap_samat = True
        ' chap_samat is raised only for the duration of the seting call and lowered right after,
        ' so it never stays set beyond this step.
        seting(rpt)
        chap_samat = False
        ' The first page has six cheque slots, indexes 0 to 5. An empty grid gives satr_akhar = -1 and the
        ' loop is skipped.
        satr_akhar = DataGridView1.Rows.Count - 1
        If satr_akhar > 5 Then
            satr_akhar = 5
        End If
        ' tadad carries the full row count even when more than six rows exist, so the page can
        ' report the total while listing only the first six.
        rpt.SetParameterValue("tadad", DataGridView1.Rows.Count.ToString)
        ' Thousands separators are stripped before Val, e.g. "1,250,000" becomes 1250000; Val on
        ' empty text gives 0.
        rpt.SetParameterValue("mabchek", (Val(Replace(t16.Text, ",", ""))))
        Dim max As Double
        Dim nomre As Integer
        max = 0
        For i = 0 To satr_akhar
            ' The strict > keeps the first row when two cheques share the largest amount.
            If Val(DataGridView1.Rows(i).Cells(2).Value.ToString) > max Then
                max = Val(DataGridView1.Rows(i).Cells(2).Value.ToString)
                nomre = i
            End If
            rpt.SetParameterValue("name_" + (i + 1).ToString, Trim(DataGridView1.Rows(i).Cells(34).Value.ToString))
            rpt.SetParameterValue("sh_chek" + (i + 1).ToString, Trim(DataGridView1.Rows(i).Cells(3).Value.ToString))
            rpt.SetParameterValue("sh_hesab" + (i + 1).ToString, Trim(DataGridView1.Rows(i).Cells(5).Value.ToString))
            rpt.SetParameterValue("date" + (i + 1).ToString, Trim(DataGridView1.Rows(i).Cells(4).Value.ToString))
            rpt.SetParameterValue("name_b" + (i + 1).ToString, Trim(DataGridView1.Rows(i).Cells(6).Value.ToString))
            rpt.SetParameterValue("mab" + (i + 1).ToString, Val(DataGridView1.Rows(i).Cells(2).Value.ToString))
            ' mab_kol is not reset here; print zeroes it beforehand, and print2 keeps adding to
            ' the same running total on later pages.
            mab_kol += Val(DataGridView1.Rows(i).Cells(2).Value.ToString)
        Next
        ' Unused slots are blanked so the report does not keep old values: with 2 rows, slots 3 to
        ' 6 get "..." and an amount of 0.
        If DataGridView1.Rows.Count < 6 Then
            For i = DataGridView1.Rows.Count To 5
                rpt.SetParameterValue("name_" + (i + 1).ToString, "...")
                rpt.SetParameterValue("sh_chek" + (i + 1).ToString, "...")
                rpt.SetParameterValue("sh_hesab" + (i + 1).ToString, "...")
                rpt.SetParameterValue("date" + (i + 1).ToString, "...")
                rpt.SetParameterValue("name_b" + (i + 1).ToString, "...")
                rpt.SetParameterValue("mab" + (i + 1).ToString, 0)
            Next
        End If
        Dim dt As New DataTable
        ' Picks the revenue name of the row whose cheque amount equals the largest amount for this
        ' document, using the same filters in the outer query and the subquery; single quotes in
        ' t1 are doubled.
        dt = objDbfunctions.FunQry("SELECT  name_h_daramad_r FROM  daryaft_show where code_d='" & Replace(t1.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and mablag_chek_daramad_r in (SELECT  max(mablag_chek_daramad_r) FROM  daryaft_show where code_d='" & Replace(t1.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )", ClsFunction.DataType.DataTable)
        Try
            ' When no row matches, Rows(0) throws and the catch below leaves babat blank.
            rpt.SetParameterValue("babat", Trim(dt.Rows(0).Item(0).ToString))
        Catch ex As Exception
            rpt.SetParameterValue("babat", "")
        End Try
        Try
            ' Uses cells 23 and 24 of the first grid row as group and member codes. An empty grid
            ' or a missing match throws, and malk becomes blank.
            dt = objDbfunctions.FunQry("select name_m from zirgroh_vabaste where salmali='" & id_salmali & "' and code_groh='" & Val(DataGridView1.Rows(0).Cells(23).Value.ToString) & "' and code_m='" & Val(DataGridView1.Rows(0).Cells(24).Value.ToString) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            rpt.SetParameterValue("malk", Trim(dt.Rows(0).Item(0).ToString))
        Catch x As Exception
            rpt.SetParameterValue("malk", "")

        End Try
        Try
            dt = objDbfunctions.FunQry("select address,shomaretamas from zirgroh_vabaste_Address where salmali='" & id_salmali & "' and code_groh='" & Val(DataGridView1.Rows(0).Cells(23).Value.ToString) & "' and code_m='" & Val(DataGridView1.Rows(0).Cells(24).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        Catch x As Exception
            ' On failure dt still holds the malk lookup result, so clearing its rows makes the
            ' check below fall through to blank address and tel.
            dt.Rows.Clear()

        End Try
        If dt.Rows.Count > 0 Then
            rpt.SetParameterValue("address", Trim(dt.Rows(0).Item(0).ToString))
            rpt.SetParameterValue("tel", Trim(dt.Rows(0).Item(1).ToString))
        Else
            rpt.SetParameterValue("address", "")
            rpt.SetParameterValue("tel", "")
        End If
        rpt.SetParameterValue("name_sh", name_shercat)
        ' salmali and code_d are compared as numbers through Val, and the other codes as quoted
        ' strings; all three reports in this file use this same filter.
        rpt.RecordSelectionFormula = "{daryaft1.salmali}=" & Val(id_salmali) & " and {daryaft1.code_d}=" & Val(t1.Text) & "  and {daryaft1.code_a}='" & code_a & "'  and {daryaft1.code_sh}='" & code_sh & "' and {daryaft1.code_b}='" & code_b & "' and {daryaft1.code_da}='" & code_da & "' and {daryaft1.code_dy}='" & code_dy & "'  "
        If noe_print = "n" Then
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
        Else

            ' Prints one collated copy of pages 1 through 1000, which in practice covers the whole
            ' report.
            rpt.PrintToPrinter(1, True, 1, 1000)
        End If

    End Sub
    ''' <summary>
    ''' Prints the cheque list across several pages: print1 outputs the first six cheques, then one
    ''' daryaft2 object is refilled and printed for each further block of eleven rows.
    ''' </summary>
    Private Sub print2()
        Dim r As Integer
        Dim kol As Double
        Dim nomre As Integer
        Dim rpt As daryaft2
        Try
            noe_chap = 1
            ' print calls this routine only when noe_print is not "n", so print1 here goes to the
            ' printer rather than the viewer.
            print1()

            ' Five or fewer rows fit on the first page. With exactly six rows the loop below
            ' starts at 7, exceeds the count and never runs.
            If DataGridView1.Rows.Count < 6 Then
                Exit Sub
            End If
            rpt = New daryaft2
            chap_samat = True
            seting(rpt)
            chap_samat = False

            kol = 0
            ' i is the 1-based number of the first row on each page: 7, 18, 29 and so on. With 30
            ' rows, the pages cover rows 7–17, 18–28 and 29–30.
            For i = 7 To DataGridView1.Rows.Count Step 11
                r = 11
                ' The last block is shortened: with 10 rows, i = 7 and 10 - 1 - 7 = 2 < 11, so r =
                ' 10 - 7 + 1 = 4, filling slots 1 to 4 from grid rows 6 to 9.
                If DataGridView1.Rows.Count - 1 - i < 11 Then
                    r = DataGridView1.Rows.Count - i + 1
                End If
                For j = 0 To r - 1
                    ' Errors for a single row are swallowed, so a bad cell leaves that slot with
                    ' whatever the previous page set and printing goes on.
                    Try
                        If Val(DataGridView1.Rows(j).Cells(2).Value.ToString) > kol Then
                            kol = Val(DataGridView1.Rows(j).Cells(2).Value.ToString)
                            nomre = j
                        End If
                        ' Slot j + 1 on this page takes the zero-based grid row j + i - 1, e.g.
                        ' slot 1 of the second page is row 6, the seventh cheque.
                        rpt.SetParameterValue("name_" + (j + 1).ToString, Trim(DataGridView1.Rows(j + i - 1).Cells(34).Value.ToString))
                        rpt.SetParameterValue("sh_chek" + (j + 1).ToString, Trim(DataGridView1.Rows(j + i - 1).Cells(3).Value.ToString))
                        rpt.SetParameterValue("sh_hesab" + (j + 1).ToString, Trim(DataGridView1.Rows(j + i - 1).Cells(5).Value.ToString))
                        rpt.SetParameterValue("date" + (j + 1).ToString, Trim(DataGridView1.Rows(j + i - 1).Cells(4).Value.ToString))
                        rpt.SetParameterValue("name_b" + (j + 1).ToString, Trim(DataGridView1.Rows(j + i - 1).Cells(6).Value.ToString))
                        rpt.SetParameterValue("mab" + (j + 1).ToString, Val(DataGridView1.Rows(j + i - 1).Cells(2).Value.ToString))
                        mab_kol += Val(DataGridView1.Rows(j + i - 1).Cells(2).Value.ToString)
                    Catch ex As Exception

                    End Try

                Next
                ' Slots after the last used one are blanked, because the same report object still
                ' holds the previous page's values.
                If r < 11 Then
                    For k = r + 1 To 11
                        rpt.SetParameterValue("name_" + k.ToString, "...")
                        rpt.SetParameterValue("sh_chek" + k.ToString, "...")
                        rpt.SetParameterValue("sh_hesab" + k.ToString, "...")
                        rpt.SetParameterValue("date" + k.ToString, "...")
                        rpt.SetParameterValue("name_b" + k.ToString, "...")
                        rpt.SetParameterValue("mab" + k.ToString, 0)
                    Next
                End If
                rpt.SetParameterValue("name_sh", name_shercat)
                ' mab_kol is cumulative across print1 and all earlier blocks, so each page shows
                ' the running total up to and including its own rows.
                rpt.SetParameterValue("mab_kol", mab_kol)
                rpt.RecordSelectionFormula = "{daryaft1.salmali}=" & Val(id_salmali) & " and {daryaft1.code_d}=" & Val(t1.Text) & "  and {daryaft1.code_a}='" & code_a & "'  and {daryaft1.code_sh}='" & code_sh & "' and {daryaft1.code_b}='" & code_b & "' and {daryaft1.code_da}='" & code_da & "' and {daryaft1.code_dy}='" & code_dy & "'  "
                Try
                    rpt.PrintToPrinter(1, True, 1, 1000)
                Catch ex As Exception
                    ' A printer failure is rethrown to the outer handler, which stops the
                    ' remaining pages and shows the exception message in a right-aligned error
                    ' box.
                    Throw
                End Try
            Next
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Entry point for printing the receipt. It does nothing while the print button is disabled,
    ''' and it resets the shared total and print mode before choosing a layout.
    ''' </summary>
    Private Sub print()

        If PrintToolStripButton.Enabled = False Then
            Exit Sub
        End If
        mab_kol = 0
        noe_chap = 0
        Dim dt As New DataTable
        ' Reads the layout setting for the current company codes. With no row, or any value other
        ' than 1, the standard daryaft report is used.
        dt = objDbfunctions.FunQry("select SheklChapDaryaft from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Value 1 selects the cheque-list layout: preview runs print1 only, while printer
            ' output runs print2, which also prints the continuation pages.
            If Val(dt.Rows(0).Item(0).ToString) = 1 Then
                If noe_print = "n" Then
                    print1()
                Else
                    print2()
                End If
                Exit Sub
            End If
        End If
        Dim rpt As New daryaft
        chap_samat = True
        seting(rpt)
        chap_samat = False

        dt = New DataTable
        dt = objDbfunctions.FunQry("select AmzakonandeDaryaft from samat    " & _
                                     "   where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' The first row's value is passed through unchanged; 0 is used when samat has no row
            ' for these codes.
            rpt.SetParameterValue("AmzakonandeDaryaft", dt.Rows(0).Item(0))
        Else
            rpt.SetParameterValue("AmzakonandeDaryaft", 0)
        End If
        rpt.SetParameterValue("mablag_horofi", mablaghorofi(t17.Text))
        ' The cash amount is the sum of two text boxes with commas removed, e.g. "1,000" and "500"
        ' give 1500.
        rpt.SetParameterValue("mabnagd", (Val(Replace(t13.Text, ",", ""))) + (Val(Replace(tf.Text, ",", ""))))
        rpt.SetParameterValue("tarikh", date_roze)
        rpt.SetParameterValue("tarikh", date_roze)
        rpt.SetParameterValue("name_sh", name_shercat)
        rpt.RecordSelectionFormula = "{daryaft1.salmali}=" & Val(id_salmali) & " and {daryaft1.code_d}=" & Val(t1.Text) & "  and {daryaft1.code_a}='" & code_a & "'  and {daryaft1.code_sh}='" & code_sh & "' and {daryaft1.code_b}='" & code_b & "' and {daryaft1.code_da}='" & code_da & "' and {daryaft1.code_dy}='" & code_dy & "' "
        If noe_print = "n" Then

            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
        Else
            rpt.PrintToPrinter(1, True, 1, 1000)
        End If
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ' Because this sets "n", clicking the button always ends in the viewer path of print,
        ' print1 or the standard report, never print2.
        noe_print = "n" ' chape adi
        print()
    End Sub
#End Region
    ''' <summary>
    ''' Opens a ledger for the receiver account. noe = 1 marks which menu entry was used, and
    ''' nothing opens while Form_Show_Dafater is visible.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Form_Show_Dafater.Visible = True Then
            Exit Sub
        End If

        noe = 1
        ' The two code checks exclude each other: all four codes set opens the detail ledger,
        ' while a zero fourth code opens the Moen ledger. If any of the first three codes is not
        ' positive, nothing opens.
        If code_g_daryaftkonande > 0 And code_k_daryaftkonande > 0 And code_m_daryaftkonande > 0 And code_t_daryaftkonande > 0 Then
            If Form_Daftare_Tafsili.Visible = False Then

                Form_Daftare_Tafsili.ShowDialog()
                ' Only the detail ledger form is disposed after its dialog closes; the Moen form
                ' is left as is.
                Form_Daftare_Tafsili.Dispose()
            End If
        End If
        If code_g_daryaftkonande > 0 And code_k_daryaftkonande > 0 And code_m_daryaftkonande > 0 And code_t_daryaftkonande = 0 Then
            If Form_Daftare_Moen.Visible = False Then
                Form_Daftare_Moen.ShowDialog()
            End If
        End If

    End Sub
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        If Form_Show_Dafater.Visible = True Then Exit Sub

        ' Same dispatch as the receiver entry, but driven by the revenue account codes, with noe =
        ' 2.
        noe = 2
        If code_g_daramad > 0 And code_k_daramad > 0 And code_m_daramad > 0 And code_t_daramad > 0 Then
            If Form_Daftare_Tafsili.Visible = False Then

                Form_Daftare_Tafsili.ShowDialog()
                Form_Daftare_Tafsili.Dispose()
            End If
        End If
        If code_g_daramad > 0 And code_k_daramad > 0 And code_m_daramad > 0 And code_t_daramad = 0 Then
            If Form_Daftare_Moen.Visible = False Then
                Form_Daftare_Moen.ShowDialog()
            End If
        End If
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Form_Show_Dafater.Visible = True Then
            Exit Sub
        End If

        ' noe = 3 pairs with the receiver's linked-group code; the linked ledger opens only when
        ' that code is positive and the form is not already visible.
        noe = 3
        If code_gv_daryaftkonande > 0 Then
            If Form_Daftare_Vabaste1.Visible = False Then
                Form_Daftare_Vabaste1.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem.Click
        If Form_Show_Dafater.Visible = True Then
            Exit Sub
        End If

        ' noe = 4 applies the same rule to the revenue side's linked-group code.
        noe = 4
        If code_gv_daramad > 0 Then
            If Form_Daftare_Vabaste1.Visible = False Then
                Form_Daftare_Vabaste1.ShowDialog()
            End If
        End If
    End Sub
End Class
