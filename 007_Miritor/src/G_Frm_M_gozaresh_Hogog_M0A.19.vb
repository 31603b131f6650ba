' Builds one employee's monthly pay slip as a Crystal report and either shows it or prints it.
' print_fish2 collects three lists for one grid row: work-record items from the
' karkard_Ev_Etelaate_Mahane procedure and p_Ev_Etelaate_Mahane, receipt items, and deduction
' items taken from DataGridView1's visible columns. It then lays the three lists side by side in
' the fish_hogog table of a DataSet1. Year, month, employment code and several options come from
' controls on G_Frm_M_gozaresh_Hogog01a, so that form must hold valid values before printing. The
' toolbar handler checks the grid selection and calls print_fish in "taki" mode for the current
' row.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Windows.GridEX


Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' row_count is the DataGridView1 row index; its cell 0 is used as code_p and cell 1 as the
    ''' printed name. noe = "taki" shows the report in a viewer; any other value sends it straight
    ''' to the printer.
    ''' </summary>
    Private Sub print_fish2(ByVal row_count As Integer, ByVal noe As String)
        '-------------------------------------------------
        Dim mablagh_pardakhty As Decimal = 0
        ' Typed dataset that must contain the fish_hogog table (at least seven columns) and the
        ' p_etlate_persnel table; both are filled below and bound to the report.
        Dim ds_fish_hogh As New DataSet1

        ' Work-record list: name, the source noe value, and magdar, which later holds a formatted
        ' text summary rather than a number.
        Dim dt_kosor_kar As New DataTable

        dt_kosor_kar.Columns.Add("name")
        dt_kosor_kar.Columns.Add("noe")
        dt_kosor_kar.Columns.Add("magdar")

        ' With an empty grid no work items are gathered, and the slip shows only receipts and
        ' deductions.
        If Me.DataGridView1.Rows.Count > 0 Then
            Dim da_Ev_Etelaate_Mahane_All As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            Dim dt_Ev_Etelaate_Mahane_All As New DataTable

            da_Ev_Etelaate_Mahane_All.SelectCommand.CommandType = CommandType.StoredProcedure
            da_Ev_Etelaate_Mahane_All.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ' The month is the combo's SelectedIndex plus one, so index 0 is month 1.
            da_Ev_Etelaate_Mahane_All.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(CStr(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
            da_Ev_Etelaate_Mahane_All.Fill(dt_Ev_Etelaate_Mahane_All)

            ' Keeps rows for the chosen employment code whose name_karkard differs from the
            ' excluded literal and whose olaviat is not '10'. Every query in this method also
            ' filters on the same five set_data codes.
            dt_Ev_Etelaate_Mahane_All.DefaultView.RowFilter = "   name_karkard<>'کارکرد عادی' and  code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            If dt_Ev_Etelaate_Mahane_All.DefaultView.Count > 0 Then
                For i As Integer = 0 To dt_Ev_Etelaate_Mahane_All.DefaultView.Count - 1
                    ' Columns 9 and 13 are read by position, so this depends on the procedure's
                    ' column order; magdar starts at 0 and is replaced in the loop below.
                    dt_kosor_kar.Rows.Add(Trim(dt_Ev_Etelaate_Mahane_All.DefaultView.Item(i).Item(9).ToString), Trim(dt_Ev_Etelaate_Mahane_All.DefaultView.Item(i).Item(13).ToString), 0)
                    '-------------------------------------------------------------------
                Next i

                '-------------------------------------------------------------------
                dt_kosor_kar.Rows.Add("کارکرد موثر", "", 0)
                '-------------------------------------------------------------------
            End If
        End If
        ' The report is passed to rep_set.seting before any data or parameter is bound to it.
        Dim rpt As New rep_fish_hogog
        rep_set.seting(rpt)
        '-------------------------------------------
        Dim dt_diaryaf, dt_kasore_kar As New DataTable


        ' magdar is typed Decimal here, unlike in dt_kosor_kar, because receipt amounts are
        ' written into it.
        dt_diaryaf.Columns.Add("name")
        dt_diaryaf.Columns.Add("magdar", GetType(Decimal))

        dt_kasore_kar.Columns.Add("name")
        dt_kasore_kar.Columns.Add("magdar", GetType(Decimal))
        If dt_kosor_kar.Rows.Count > 0 Then
            Dim dt_kosor_KAVAZEM As New DataTable
            ' These counters are reset for each work item, so each summary covers only that item's
            ' matching rows.
            Dim cun_kosor_kar, cun_kosor_kar_mostamar, cun_kosor_kar_saaat As Integer
            Dim noe_kar_mahane As String
            For ii As Integer = 0 To dt_kosor_kar.Rows.Count - 1
                cun_kosor_kar = 0
                cun_kosor_kar_mostamar = 0
                cun_kosor_kar_saaat = 0
                noe_kar_mahane = ""
                ' This one item name is matched exactly. Every other name uses LIKE '%name%', so a
                ' short name can also pick up rows whose names merely contain it.
                If Trim(dt_kosor_kar.Rows(ii).Item(0).ToString) = "کارکرد عیدی" Then
                    dt_kosor_KAVAZEM = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "' and name = '" & Trim(dt_kosor_kar.Rows(ii).Item(0).ToString).Replace("'", "''") & "' and noe like N'%k%'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                Else
                    dt_kosor_KAVAZEM = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "' and name like N'%" & Trim(dt_kosor_kar.Rows(ii).Item(0).ToString).Replace("'", "''") & "%' and noe like N'%k%'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                End If
                If dt_kosor_KAVAZEM.Rows.Count > 0 Then

                    For j As Integer = 0 To dt_kosor_KAVAZEM.Rows.Count - 1
                        ' Matches on the "روز" and "مورد" literals both add to the same count.
                        ' CInt after Val rounds half to even, so 2.5 becomes 2.
                        If InStr(dt_kosor_KAVAZEM.Rows(j).Item(0).ToString, "روز") <> 0 Then cun_kosor_kar = cun_kosor_kar + CInt(Val(dt_kosor_KAVAZEM.Rows(j).Item(1).ToString))
                        If InStr(dt_kosor_KAVAZEM.Rows(j).Item(0).ToString, "مورد") <> 0 Then cun_kosor_kar = cun_kosor_kar + CInt(Val(dt_kosor_KAVAZEM.Rows(j).Item(1).ToString))

                        ' "ساعت" matches feed the second counter and "دقیقه" matches feed the
                        ' third, whatever the variable names suggest.
                        If InStr(dt_kosor_KAVAZEM.Rows(j).Item(0).ToString, "ساعت") <> 0 Then cun_kosor_kar_mostamar = cun_kosor_kar_mostamar + CInt(Val(dt_kosor_KAVAZEM.Rows(j).Item(1).ToString))
                        If InStr(dt_kosor_KAVAZEM.Rows(j).Item(0).ToString, "دقیقه") <> 0 Then cun_kosor_kar_saaat = cun_kosor_kar_saaat + CInt(Val(dt_kosor_KAVAZEM.Rows(j).Item(1).ToString))
                        '-------------------------------------------
                    Next j
                End If
                ' Example: count 3, second 2, third 30 gives "3 _ 2 : 30".
                If cun_kosor_kar > 0 And (cun_kosor_kar_mostamar > 0 Or cun_kosor_kar_saaat > 0) Then
                    noe_kar_mahane = cun_kosor_kar & " _ " & cun_kosor_kar_mostamar & " : " & cun_kosor_kar_saaat
                    '-------------------------------------------
                End If
                ' Example: count 0, second 0, third 45 gives "0 : 45".
                If cun_kosor_kar = 0 And (cun_kosor_kar_mostamar > 0 Or cun_kosor_kar_saaat > 0) Then
                    noe_kar_mahane = cun_kosor_kar_mostamar & " : " & cun_kosor_kar_saaat
                    '-------------------------------------------
                End If
                ' Example: count 5 with both others 0 gives "5". If all three counters are 0, no
                ' branch runs and the item's magdar is left as an empty string.
                If cun_kosor_kar > 0 And (cun_kosor_kar_mostamar = 0 And cun_kosor_kar_saaat = 0) Then
                    noe_kar_mahane = cun_kosor_kar.ToString
                    '-------------------------------------------
                End If
                '-------------------------------------------
                dt_kosor_kar.Rows(ii).Item(2) = noe_kar_mahane
            Next ii
            '-------------------------------------------------------------
        End If '-------------------------------------------------------------------------------------
        ''-------------------------------------------------------------------------------------
        Dim mablagh_pardakhty_all As Double
        mablagh_pardakhty_all = 0
        ' Starts at column 2 because columns 0 and 1 hold the personnel code and name.
        For j As Integer = 2 To Me.DataGridView1.Columns.Count - 1
            If Me.DataGridView1.Columns(j).Visible = True Then
                ' These four named columns are listed as deductions by header text with amount 0,
                ' and only when the row's value is nonzero.
                If Trim(Me.DataGridView1.Columns(j).Name) = "mablag_maliat" Or Trim(Me.DataGridView1.Columns(j).Name) = "sum_mablag_maliat_gamli" Or Trim(Me.DataGridView1.Columns(j).Name) = "mogarrymahaval" Or Trim(Me.DataGridView1.Columns(j).Name) = "sum_moavage_k" Then
                    If Val(Me.DataGridView1.Rows(row_count).Cells(j).Value.ToString) <> 0 Then dt_kasore_kar.Rows.Add(Trim(Me.DataGridView1.Columns(j).HeaderText), 0)
                End If
                ' sum_moavage is listed as a receipt with amount 0.
                If Trim(Me.DataGridView1.Columns(j).Name) = "sum_moavage" Then
                    If Val(Me.DataGridView1.Rows(row_count).Cells(j).Value.ToString) <> 0 Then dt_diaryaf.Rows.Add(Trim(Me.DataGridView1.Columns(j).HeaderText), 0)
                End If
                ' ------------------------------------------------------
                Select Case Mid(Trim(Me.DataGridView1.Columns(j).Name), 1, 1)
                    ' The first-letter test is case-sensitive: only an uppercase "M" prefix counts
                    ' as a receipt.
                    Case "M"
                        If Val(Me.DataGridView1.Rows(row_count).Cells(j).Value.ToString) <> 0 Then
                            ' Only a header that begins with the "پایان كار" literal carries its
                            ' real amount onto the slip. Each match overwrites
                            ' mablagh_pardakhty_all, so the last such column wins.
                            If InStr(Me.DataGridView1.Columns(j).HeaderText.Trim, "پایان كار") = 1 Then
                                dt_diaryaf.Rows.Add(Trim(Me.DataGridView1.Columns(j).HeaderText), Val(Me.DataGridView1.Rows(row_count).Cells(j).Value.ToString))
                                mablagh_pardakhty_all = Val(Me.DataGridView1.Rows(row_count).Cells(j).Value.ToString)
                            Else
                                dt_diaryaf.Rows.Add(Trim(Me.DataGridView1.Columns(j).HeaderText), 0)
                            End If
                        End If
                    ' Lowercase "o" or "v" prefixed columns with a nonzero value are listed as
                    ' deductions with amount 0.
                    Case "o", "v"
                        If Val(Me.DataGridView1.Rows(row_count).Cells(j).Value.ToString) <> 0 Then
                            dt_kasore_kar.Rows.Add(Trim(Me.DataGridView1.Columns(j).HeaderText), 0)
                            '-------------------------------------------------------------------
                        End If

                        '-------------------------------------------------------------------

                End Select

            End If

            ' This check runs even for hidden columns and copies the total only as it stands at
            ' that column. A matching "M" column placed after sum_daryafti is therefore not
            ' included, and the paid amount stays 0.
            If Trim(Me.DataGridView1.Columns(j).Name) = "sum_daryafti" Then
                '-------------------------------------------
                mablagh_pardakhty = CType(mablagh_pardakhty_all, Decimal)
                '-------------------------------------------
            End If
            '-------------------------------------------------------------------------------------
        Next j
        '-------------------------------------------------------------------------------------
        Dim n As Integer = 0
        ' n becomes the longest of the three lists, so every item fits in the fish_hogog table.
        If dt_kosor_kar.Rows.Count > 0 Then n = dt_kosor_kar.Rows.Count
        If dt_diaryaf.Rows.Count > n Then n = dt_diaryaf.Rows.Count
        If dt_kasore_kar.Rows.Count > n Then n = dt_kasore_kar.Rows.Count

        If n > 0 Then

            For j As Integer = 0 To n - 1
                ' Pre-creates n blank rows, then fills each list into its own column pair.
                ' Example: 4 work items, 2 receipts and 3 deductions give 4 rows, and rows 2–3
                ' keep "" and 0 in the receipt pair.
                ds_fish_hogh.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0)
            Next j
            '-------------------------------------------------------------
            If dt_kosor_kar.Rows.Count > 0 Then
                For j As Integer = 0 To dt_kosor_kar.Rows.Count - 1
                    ds_fish_hogh.Tables("fish_hogog").Rows(j).Item(0) = dt_kosor_kar.Rows(j).Item(0)
                    ds_fish_hogh.Tables("fish_hogog").Rows(j).Item(1) = dt_kosor_kar.Rows(j).Item(2)
                Next j
            End If
            '-------------------------------------------------------------
            If dt_diaryaf.Rows.Count > 0 Then
                For j As Integer = 0 To dt_diaryaf.Rows.Count - 1
                    ds_fish_hogh.Tables("fish_hogog").Rows(j).Item(2) = dt_diaryaf.Rows(j).Item(0)
                    ds_fish_hogh.Tables("fish_hogog").Rows(j).Item(3) = dt_diaryaf.Rows(j).Item(1)
                Next j
            End If
            '-------------------------------------------------------------
            If dt_kasore_kar.Rows.Count > 0 Then
                For j As Integer = 0 To dt_kasore_kar.Rows.Count - 1
                    ds_fish_hogh.Tables("fish_hogog").Rows(j).Item(4) = dt_kasore_kar.Rows(j).Item(0)
                    ds_fish_hogh.Tables("fish_hogog").Rows(j).Item(5) = dt_kasore_kar.Rows(j).Item(1)
                Next j
            End If
        End If
        ' The personnel code is passed as a parameter; the remaining filters are the shared
        ' set_data codes.
        Dim da_person As New SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", Fensaro.set_data.con)
        da_person.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        Dim dt_tafservis As New DataTable
        Try
            ' If this fill throws, the error is discarded and the report is produced without the
            ' photo row.
            da_person.Fill(ds_fish_hogh.Tables("p_etlate_persnel"))
        Catch

        End Try


        '-0-----------------------
        '------------------------

        If ds_fish_hogh.Tables("fish_hogog").Rows.Count > 0 Then
            For j As Integer = 0 To ds_fish_hogh.Tables("fish_hogog").Rows.Count - 1
                ' Column 6 of every slip row carries the personnel code, presumably so the report
                ' can relate them to p_etlate_persnel.
                ds_fish_hogh.Tables("fish_hogog").Rows(j).Item(6) = Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)
            Next j
        End If
        '------------------------
        rpt.SetDataSource(ds_fish_hogh)
        rpt.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' Passes month index plus one to DateFunction.set_name_mah to get the month name.
        rpt.SetParameterValue("mah", Trim(DateFunction.set_name_mah(CStr(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))))
        rpt.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        ' When NoeMali is 3, the organization line is a literal prefix plus TDeh's text instead of
        ' name_shercat.
        If set_narmafzar.NoeMali = 3 Then
            rpt.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rpt.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If
        ' CheckBx1 selects report parameter value "3" rather than "1".
        If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
            rpt.SetParameterValue("NoeNarafzar", "3")
        Else
            rpt.SetParameterValue("NoeNarafzar", "1")
        End If
        '------------------------------------------------------------------------

        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            ' Checking CheckBx2 leaves the date blank; otherwise the date comes from
            ' MiladiToShamsi.tabdil applied to dRemoteDate.
            rpt.SetParameterValue("tarikh", "")
        Else
            rpt.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If

        '-----------------------------
        rpt.SetParameterValue("mablag_pardakhty", CType(mablagh_pardakhty, Decimal))
        '-----------------------------
        'dt_shomare_hesab
        Dim dt_shomare_hesab As DataTable = objDbfunctions.FunQry(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'  and   tarikh_ejra<='" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text).Replace("'", "''") & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where  NoeHesab=N'حساب شخص'  and   tarikh_ejra<='" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text).Replace("'", "''") & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString("00") & "/01' and code_p=N'" & Trim(Me.DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )and code_p=N'" & Trim(Me.DataGridView1.Rows(row_count).Cells(0).Value.ToString).Replace("'", "''") & "'", ClsFunction.DataType.DataTable)
        Dim shomare_hesab As String = ""
        ' If several accounts share that latest date, only the first returned row is used; if none
        ' exists, the number is blank.
        If dt_shomare_hesab.Rows.Count > 0 Then shomare_hesab = Trim(dt_shomare_hesab.Rows(0).Item(0).ToString)
        '------------------------------------------------------------------------
        Dim sharh As String = ""
        Try
            ' A failed amount-to-words conversion leaves sharh empty instead of stopping the slip.
            sharh = DateFunction.tabdel_harf(CDbl(mablagh_pardakhty.ToString))
        Catch ex As Exception

        End Try

        rpt.SetParameterValue("mablag_pardakhty_ba_horof", sharh)
        '------------------------------------------------------------------------
        If set_data.name_shercat = "شهرداری قصابه" Then
            rpt.SetParameterValue("sharh", " شماره حساب " & shomare_hesab)
        Else
            rpt.SetParameterValue("sharh", "مبلغ " & sharh & " حقوق مزایای ماه " & DateFunction.set_name_mah(CStr(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shomare_hesab & " واریز شد")
        End If
        rpt.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        rpt.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        '-----------------------------------
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            rpt.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
        Else
            rpt.SetParameterValue("Noe", "فیش حقوق ماه")
        End If

        '------------------------------------------------------------------------------
        If noe = "taki" Then
            ' ShowDialog blocks until the viewer closes, so the report is not closed or disposed
            ' while it is still on screen.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
        Else
            ' Prints one copy, uncollated, pages 1 through 1000 of the report.
            rpt.PrintToPrinter(1, False, 1, 1000)
        End If
        rpt.Close()
        rpt.Dispose()
        '------------------------------------------------------------------------------
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' Requires exactly one selected row, more than two grid rows, and a current row that
            ' is not the last one.
            If Me.DataGridView1.SelectedRows.Count = 1 And Me.DataGridView1.Rows.Count > 2 AndAlso Me.DataGridView1.CurrentCell.RowIndex <> Me.DataGridView1.Rows.Count - 1 Then
                '------------------------------------------------------------------------------
                print_fish(Me.DataGridView1.CurrentCell.RowIndex, "taki", False)
                ''------------------------------------------------------------------------------
            Else
                ' Shown when the selection test fails; any exception in the handler is caught and
                ' ignored, so no message appears for it.
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
