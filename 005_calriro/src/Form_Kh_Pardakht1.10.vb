' Builds Crystal Report documents for a payment voucher and its cheque list, fills their
' parameters from grid rows and database lookups, and either previews them in a viewer dialog or
' sends them to the printer, depending on noe_print. print fills the main voucher. print1 fills
' one page with up to six cheque rows. print2 calls print1 and then prints the remaining rows in
' pages of eleven, adding each amount to the total in mab_kol. The menu handlers set Noe to 1 or 2
' before opening a ledger form. Option Compare Text makes string comparisons case-insensitive, so
' noe_print = "N" also matches "n".
Option Compare Text
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 or 2 by the menu handlers just before a ledger dialog opens.
    ''' </summary>
    Public Noe As Integer
    ''' <summary>
    ''' print sets this to 0, while print1 and print2 set it to 1.
    ''' </summary>
    Public noe_chap As Integer
    ''' <summary>
    ''' Running sum of cheque amounts; only print resets it to zero, so print1 and print2 add onto
    ''' whatever value it already holds.
    ''' </summary>
    Private mab_kol As Decimal
    ''' <summary>
    ''' "n" sends the report to the viewer dialog; any other value prints it directly. Only the
    ''' toolbar click sets it here.
    ''' </summary>
    Private noe_print As String

    ''' <summary>
    ''' Fills the first cheque page: six numbered parameter slots per field, plus the description,
    ''' owner, address and phone lookups for the current document in t1.
    ''' </summary>
    Private Sub print1()
        noe_chap = 1
        Dim dt As DataTable
        Dim satr As Integer
        Dim mablagh_bishtarin_chek As Double
        Dim sat_bishtarin_chek As Integer
        Dim sat As Integer
        Dim tedad_chap As Integer

        Dim r As New Daryaft1
        ' chap_samat is true only while seting runs, and it is switched back off immediately
        ' afterward.
        chap_samat = True
        seting(r)
        chap_samat = False

        ' The loop below runs from 0 to tedad_chap inclusive, so capping at 5 allows at most six
        ' rows. For example, 3 rows give rows 0–2, and 10 rows give rows 0–5. An empty grid gives
        ' -1, and the loop is skipped.
        tedad_chap = DataGridView1.Rows.Count - 1
        If tedad_chap > 5 Then tedad_chap = 5
        r.SetParameterValue("tadad", DataGridView1.Rows.Count.ToString)


        ' Commas are removed before Val, because Val stops at the first comma: "1,250,000" would
        ' read as 1 instead of 1250000.
        r.SetParameterValue("mabchek", Val(Replace(t16.Text, ",", "", 1, -1, CompareMethod.Text)))

        mablagh_bishtarin_chek = 0
        For satr = 0 To tedad_chap
            If Val(DataGridView1.Rows(satr).Cells(2).Value.ToString) > mablagh_bishtarin_chek Then
                mablagh_bishtarin_chek = Val(DataGridView1.Rows(satr).Cells(2).Value.ToString)
                sat_bishtarin_chek = satr
            End If

            ' The parameter suffix is the row position plus one, so grid row 0 fills name_1,
            ' sh_chek1 and so on.
            r.SetParameterValue("name_" & (satr + 1).ToString, Trim(DataGridView1.Rows(satr).Cells(34).Value.ToString))
            r.SetParameterValue("sh_chek" & (satr + 1).ToString, Trim(DataGridView1.Rows(satr).Cells(3).Value.ToString))
            r.SetParameterValue("sh_hesab" & (satr + 1).ToString, Trim(DataGridView1.Rows(satr).Cells(5).Value.ToString))
            r.SetParameterValue("date" & (satr + 1).ToString, Trim(DataGridView1.Rows(satr).Cells(4).Value.ToString))
            r.SetParameterValue("name_b" & (satr + 1).ToString, Trim(DataGridView1.Rows(satr).Cells(6).Value.ToString))
            r.SetParameterValue("mab" & (satr + 1).ToString, Val(DataGridView1.Rows(satr).Cells(2).Value.ToString))

            mab_kol = mab_kol + Val(DataGridView1.Rows(satr).Cells(2).Value.ToString)
        Next
        ' Unused slots are padded so every parameter from 1 to 6 gets a value. For example, 4 rows
        ' leave sat = 4 and 5, which fill slots 5 and 6 with "..." and amount 0.
        If DataGridView1.Rows.Count < 6 Then
            For sat = DataGridView1.Rows.Count To 5
                r.SetParameterValue("name_" & (sat + 1).ToString, "...")
                r.SetParameterValue("sh_chek" & (sat + 1).ToString, "...")
                r.SetParameterValue("sh_hesab" & (sat + 1).ToString, "...")
                r.SetParameterValue("date" & (sat + 1).ToString, "...")
                r.SetParameterValue("name_b" & (sat + 1).ToString, "...")
                r.SetParameterValue("mab" & (sat + 1).ToString, 0)
            Next
        End If

        dt = New DataTable
        ' The inner query finds the largest cheque amount for this document, and the outer query
        ' returns the description of the row with that amount. Single quotes in t1 are doubled so
        ' they stay inside the SQL string literal.
        dt = objDbfunctions.FunQry("SELECT  name_h_daramad_r FROM  daryaft_show where code_d='" & Replace(t1.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and mablag_chek_daramad_r in (SELECT  max(mablag_chek_daramad_r) FROM  daryaft_show where code_d='" & Replace(t1.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )", ClsFunction.DataType.DataTable)
        ' When the query returns no row, Rows(0) throws and the description is left blank.
        Try
            r.SetParameterValue("babat", Trim(dt.Rows(0).Item(0).ToString))
        Catch ex As Exception
            r.SetParameterValue("babat", "")
        End Try


        Try
            ' The owner name is looked up with the group and member codes in cells 23 and 24 of
            ' the first grid row. Any failure, including an empty grid, leaves "malk" blank.
            dt = objDbfunctions.FunQry("select name_m from zirgroh_vabaste where salmali='" & id_salmali & "' and code_groh='" & Val(DataGridView1.Rows(0).Cells(23).Value.ToString) & "' and code_m='" & Val(DataGridView1.Rows(0).Cells(24).Value.ToString) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            r.SetParameterValue("malk", Trim(dt.Rows(0).Item(0).ToString))
        Catch ex As Exception
            r.SetParameterValue("malk", "")
        End Try


        Try
            dt = objDbfunctions.FunQry("select address,shomaretamas from zirgroh_vabaste_Address where salmali='" & id_salmali & "' and code_groh='" & Val(DataGridView1.Rows(0).Cells(23).Value.ToString) & "' and code_m='" & Val(DataGridView1.Rows(0).Cells(24).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        Catch ex As Exception
            ' A failed query leaves dt holding the earlier result, so it is cleared to force the
            ' blank address and phone branch below.
            dt.Rows.Clear()
        End Try
        If dt.Rows.Count > 0 Then
            r.SetParameterValue("address", Trim(dt.Rows(0).Item(0).ToString))
            r.SetParameterValue("tel", Trim(dt.Rows(0).Item(1).ToString))
        Else
            r.SetParameterValue("address", "")
            r.SetParameterValue("tel", "")
        End If
        r.SetParameterValue("name_sh", name_shercat)
        ' Limits the report to pardakht1 records of this fiscal year and document; salmali and
        ' code_d are compared as numbers, and the other codes as quoted strings.
        r.RecordSelectionFormula = "{pardakht1.salmali}=" & Val(id_salmali) & " and {pardakht1.code_d}=" & Val(t1.Text) & "  and {pardakht1.code_a}='" & code_a & "'  and {pardakht1.code_sh}='" & code_sh & "' and {pardakht1.code_b}='" & code_b & "' and {pardakht1.code_da}='" & code_da & "' and {pardakht1.code_dy}='" & code_dy & "'  "

        If noe_print = "n" Then
            Form_gozaresh.CrystalReportViewer1.ReportSource = r
            Form_gozaresh.ShowDialog()
        Else
            ' Prints one copy, collated, pages 1 through 1000.
            r.PrintToPrinter(1, True, 1, 1000)
        End If
    End Sub
    ''' <summary>
    ''' Prints print1's page, then continues with rows from the seventh onward. With six rows or
    ''' fewer there is nothing more to print: the early exit or the empty loop range stops it.
    ''' </summary>
    Private Sub print2()
        noe_chap = 1

        print1()
        If DataGridView1.Rows.Count < 6 Then Exit Sub
        Dim r1 As New Daryaft2
        chap_samat = True
        seting(r1)
        chap_samat = False
        Dim satr As Integer
        Dim mablagh_bishtarin_chek As Double
        Dim sat_bishtarin_chek As Integer
        Dim sat As Integer
        Dim tedad_chap As Integer
        Dim start As Integer
        mablagh_bishtarin_chek = 0
        ' Each page starts 11 rows after the previous one (start = 7, 18, 29…). With 20 rows, the
        ' first page takes zero-based rows 6–16, and the second takes rows 17–19, since 20 − 18 +
        ' 1 = 3.
        For start = 7 To DataGridView1.Rows.Count Step 11
            tedad_chap = 11

            If (DataGridView1.Rows.Count - start + 1) < 11 Then
                tedad_chap = DataGridView1.Rows.Count - start + 1
            End If

            For satr = 0 To tedad_chap - 1
                If Val(DataGridView1.Rows(satr).Cells(2).Value.ToString) > mablagh_bishtarin_chek Then
                    mablagh_bishtarin_chek = Val(DataGridView1.Rows(satr).Cells(2).Value.ToString)
                    sat_bishtarin_chek = satr
                End If

                ' satr is the slot on the page and satr + start − 1 is the grid row, so slot 1 of
                ' the first page reads row 6.
                r1.SetParameterValue("name_" & (satr + 1).ToString, Trim(DataGridView1.Rows(satr + start - 1).Cells(34).Value.ToString))
                r1.SetParameterValue("sh_chek" & (satr + 1).ToString, Trim(DataGridView1.Rows(satr + start - 1).Cells(3).Value.ToString))
                r1.SetParameterValue("sh_hesab" & (satr + 1).ToString, Trim(DataGridView1.Rows(satr + start - 1).Cells(5).Value.ToString))
                r1.SetParameterValue("date" & (satr + 1).ToString, Trim(DataGridView1.Rows(satr + start - 1).Cells(4).Value.ToString))
                r1.SetParameterValue("name_b" & (satr + 1).ToString, Trim(DataGridView1.Rows(satr + start - 1).Cells(6).Value.ToString))
                r1.SetParameterValue("mab" & (satr + 1).ToString, Val(DataGridView1.Rows(satr + start - 1).Cells(2).Value.ToString))

                mab_kol = mab_kol + Val(DataGridView1.Rows(satr + start - 1).Cells(2).Value.ToString)
            Next

            ' Pads slots tedad_chap + 1 through 11. In the 20-row example, the second page fills
            ' slots 4–11 with "...".
            If tedad_chap < 11 Then
                For sat = tedad_chap + 1 To 11
                    r1.SetParameterValue("name_" & sat.ToString, "...")
                    r1.SetParameterValue("sh_chek" & sat.ToString, "...")
                    r1.SetParameterValue("sh_hesab" & sat.ToString, "...")
                    r1.SetParameterValue("date" & sat.ToString, "...")
                    r1.SetParameterValue("name_b" & sat.ToString, "...")
                    r1.SetParameterValue("mab" & sat.ToString, 0)
                Next
            End If


            r1.SetParameterValue("name_sh", name_shercat)

            ' Passes the cumulative total, which covers print1's rows plus every page printed so
            ' far, not just this page.
            r1.SetParameterValue("mab_kol", mab_kol)
            r1.RecordSelectionFormula = "{pardakht1.salmali}=" & Val(id_salmali) & " and {pardakht1.code_d}=" & Val(t1.Text) & "  and {pardakht1.code_a}='" & code_a & "'  and {pardakht1.code_sh}='" & code_sh & "' and {pardakht1.code_b}='" & code_b & "' and {pardakht1.code_da}='" & code_da & "' and {pardakht1.code_dy}='" & code_dy & "'  "
            ' These pages always go to the printer regardless of noe_print. A printer error is
            ' ignored so the remaining pages are still attempted.
            Try
                r1.PrintToPrinter(1, True, 1, 1000)
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Prints the main voucher only while the toolbar button is enabled, and resets the running
    ''' total and print type first.
    ''' </summary>
    Private Sub print()
        If Not PrintToolStripButton.Enabled Then Exit Sub
        mab_kol = 0
        noe_chap = 0
        Dim r As New Pardakht

        chap_samat = True
        seting(r)
        chap_samat = False


        Dim dt As New DataTable
        ' When no matching row exists in samat, the signer parameter falls back to 0.
        dt = objDbfunctions.FunQry("select AmzakonandeDaryaft from samat       where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            r.SetParameterValue("AmzakonandeDaryaft", dt.Rows(0).Item(0))
        Else
            r.SetParameterValue("AmzakonandeDaryaft", 0)
        End If

        ' The amount in words comes from the text of t17.
        r.SetParameterValue("mablag_horofi", mablaghorofi(Me.t17.Text))
        r.SetParameterValue("tarikh", date_roze)
        r.SetParameterValue("name_sh", name_shercat)
        r.RecordSelectionFormula = "{Pardakht1.salmali}=" & Val(id_salmali) & " and {Pardakht1.code_d}=" & Val(t1.Text) & "  and {Pardakht1.code_a}='" & code_a & "'  and {Pardakht1.code_sh}='" & code_sh & "' and {Pardakht1.code_b}='" & code_b & "' and {Pardakht1.code_da}='" & code_da & "' and {Pardakht1.code_dy}='" & code_dy & "' "


        If noe_print = "n" Then
            Form_gozaresh.CrystalReportViewer1.ReportSource = r
            Form_gozaresh.ShowDialog()
        Else
            r.PrintToPrinter(1, True, 1, 1000)
        End If

    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ' Setting "n" makes print open the preview dialog instead of printing directly.
        noe_print = "n"


        print()


    End Sub

    ''' <summary>
    ''' Returns while Form_Show_Dafater is open. If all four payee codes are positive, it opens the
    ''' detailed ledger; if the fourth is zero, it opens the subsidiary ledger instead, so at most
    ''' one form opens.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible Then Exit Sub
        Noe = 1
        If code_g_daryaftkonande > 0 And code_k_daryaftkonande > 0 And code_m_daryaftkonande > 0 And code_t_daryaftkonande > 0 Then
            If Form_Daftare_Tafsili.Visible = False Then
                Form_Daftare_Tafsili.ShowDialog()
                ' Only the detailed ledger form is disposed after it closes.
                Form_Daftare_Tafsili.Dispose()
            End If
        End If
        If code_g_daryaftkonande > 0 And code_k_daryaftkonande > 0 And code_m_daryaftkonande > 0 And code_t_daryaftkonande = 0 Then
            If Form_Daftare_Moen.Visible = False Then
                Form_Daftare_Moen.ShowDialog()
            End If
        End If


    End Sub
    ''' <summary>
    ''' Same choice as the payee handler, but uses the income account codes and sets Noe to 2.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible Then Exit Sub
        Noe = 2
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

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then
            Try
                ' CurrentCell is Nothing when no cell is current; the resulting exception is
                ' caught below and shows the same prompt to select a row.
                If Not DataGridView1.CurrentCell.Selected Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub

            End Try
            Noe = 2
            ' The linked ledger opens only when cell 37 of the current row holds a positive value.
            If Val(DataGridView1.CurrentRow.Cells(37).Value.ToString) > 0 Then
                If Form_Daftare_Vabaste1.Visible = False Then
                    Form_Daftare_Vabaste1.ShowDialog()
                    Form_Daftare_Vabaste1.Dispose()
                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' Opens the linked ledger with Noe set to 1 when code_gv_daramad is positive.
    ''' </summary>
    Private Sub ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible Then Exit Sub
        Noe = 1
        If code_gv_daramad > 0 Then
            If Form_Daftare_Vabaste1.Visible = False Then
                Form_Daftare_Vabaste1.ShowDialog()
            End If
        End If
    End Sub

End Class
