' Builds and shows the monthly payroll report on rep_mohasebe_hogog from the rows and columns
' already loaded into DataGridView1. print1 first gathers the month's extra work items for the
' selected employment type. It then walks each grid row and packs its values into newline-joined
' text cells: one work cell, three benefit columns, three deduction columns, two obligation
' columns and a totals column. All but the last grid row become rows of the hogog table in
' DataSet1, and the last row's packed values are passed as report parameters. Signatories, period,
' titles and column headers are also passed as parameters before the report opens modally.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces the report for the current grid contents. It reads the period and employment type
    ''' from the controls on G_Frm_M_gozaresh_Hogog01a and the organisation codes code_a, code_sh,
    ''' code_b, code_da and code_dy, so those must be set before it is called.
    ''' </summary>
    Private Sub print1()
        ' When NoeMali is 3, printDeh builds the report instead and nothing below runs.
        If set_narmafzar.NoeMali = 3 Then
            Call printDeh()
            Return
        End If
        ' Header labels for the report columns: three benefit, three deduction and two obligation
        ' columns. They are filled only while the first data row is processed and sent to the
        ' report as parameters at the end.
        Dim maz1, maz2, maz3, kos1, kos2, kos3, tah1, tah2 As String
        maz1 = ""
        maz2 = ""
        maz3 = ""
        kos1 = ""
        kos2 = ""
        kos3 = ""
        tah1 = ""
        tah2 = ""
        ' Flags set when the matching insurance or tax base column is visible. Only
        ' bimebazneshategi is passed to the report.
        Dim bazmande As Boolean = False
        Dim bimebazneshategi As Boolean = False
        Dim maliat As Boolean = False
        ' Round-robin counters that pick which column gets the next value within a group. They are
        ' reset to 1 at the start of every grid row, so each row fills the columns in the same
        ' order as the headers.
        Dim jam_mazaya_satr As Integer = 1
        Dim jam_kosorat_satr As Integer = 1
        Dim jam_tahodat_satr As Integer = 1
        Dim karkard As String = ""
        ' DataSet1 supplies the typed hogog and p_etlate_persnel tables that end up as the
        ' report's data source.
        Dim dt As New DataSet1
        ' One row per extra work item for the month, holding its name and its type. The
        ' per-employee loop below reads it in the same order as the lines of karkard, so both line
        ' up in the report.
        Dim dt_sematha_daterez As New DataTable
        dt_sematha_daterez.Columns.Add("name")
        dt_sematha_daterez.Columns.Add("noe")
        ' Work items are loaded only when the grid has at least one row. With an empty grid,
        ' karkard ends up as just the fixed label.
        If DataGridView1.Rows.Count > 0 Then
            Dim dt_karkard_Ev_Etelaat_Mahane As New DataTable
            ' The stored procedure gets the year from t1 and a 1-based month from the combo index.
            ' For example, index 0 becomes month 1.
            Dim dap_a As New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            dap_a.SelectCommand.CommandType = CommandType.StoredProcedure
            dap_a.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            dap_a.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            dap_a.Fill(dt_karkard_Ev_Etelaat_Mahane)
            ' The filter drops normal work and rows with olaviat 10, and keeps only the selected
            ' employment type and the current organisation codes. Column 9 of each remaining row
            ' is the item name and column 13 its type.
            dt_karkard_Ev_Etelaat_Mahane.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If dt_karkard_Ev_Etelaat_Mahane.DefaultView.Count > 0 Then
                ' Each item name becomes one line of karkard, which is the label column shown
                ' beside the per-employee work cell.
                For i As Integer = 0 To dt_karkard_Ev_Etelaat_Mahane.DefaultView.Count - 1
                    If karkard = "" Then
                        karkard = Trim(dt_karkard_Ev_Etelaat_Mahane.DefaultView.Item(i)(9).ToString)
                    Else
                        karkard = karkard & vbCrLf & Trim(dt_karkard_Ev_Etelaat_Mahane.DefaultView.Item(i)(9).ToString)
                    End If

                    dt_sematha_daterez.Rows.Add(Trim(dt_karkard_Ev_Etelaat_Mahane.DefaultView.Item(i)(9).ToString), Trim(dt_karkard_Ev_Etelaat_Mahane.DefaultView.Item(i)(13).ToString))
                Next
            End If
        End If
        ' The fixed label goes last because the grid column whose header has the same text is
        ' appended after the work items on each row (see the header check in the column loop).
        If karkard = "" Then
            karkard = "کارکرد موثر"
        Else
            karkard = karkard & vbCrLf & "کارکرد موثر"
        End If
        ' The report's layout options are applied by seting before any data or parameters are set.
        Dim rpt As New rep_mohasebe_hogog
        Call seting(rpt)
        Dim jam_mazaya1, jam_mazaya2, jam_mazaya3 As String
        jam_mazaya1 = ""
        jam_mazaya2 = ""
        jam_mazaya3 = ""
        Dim jam_kosorat1, jam_kosorat2, jam_kosorat3 As String
        Dim jam_toahodat1, jam_toahodat2 As String
        jam_kosorat1 = ""
        jam_kosorat2 = ""
        jam_kosorat3 = ""
        jam_toahodat1 = ""
        jam_toahodat2 = ""
        Dim jam_kol As String = ""
        ' Row 0 of the grid and the first two columns are never read as amounts. Columns 0 and 1
        ' hold the personnel code and name.
        If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then
            ' Each pass builds one employee's packed cells from scratch. The last row is treated
            ' as the totals row.
            For j As Integer = 1 To DataGridView1.Rows.Count - 1
                Dim dapt As SqlClient.SqlDataAdapter
                Dim ds_irad_hogog As DataTable
                Dim code_p, name_p As String
                Dim satr_karkard, satr_mazaya1, satr_mazaya2, satr_mazaya3, satr_kosorat1, satr_kosorat2, satr_kosorat3, satr_tahodat1, satr_tahodat2, satr_kol As String
                code_p = ""
                name_p = ""
                satr_karkard = ""
                satr_mazaya1 = ""
                satr_mazaya2 = ""
                satr_mazaya3 = ""
                satr_kosorat1 = ""
                satr_kosorat2 = ""
                satr_kosorat3 = ""
                satr_tahodat1 = ""
                satr_tahodat2 = ""
                satr_kol = ""
                ' The personnel code in cell 0 keys both the picture lookup and the monthly work
                ' query.
                code_p = Trim(DataGridView1.Rows(j).Cells(0).Value.ToString)
                ' Loads the employee's picture into the typed p_etlate_persnel table, so rows
                ' accumulate there for every employee in the grid.
                dapt = New SqlClient.SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", Fensaro.set_data.con)
                dapt.SelectCommand.Parameters.AddWithValue("@code_p", code_p)
                ds_irad_hogog = New DataTable
                ' Any failure while filling the picture table is ignored, so the report is still
                ' built without that picture.
                Try
                    dapt.Fill(dt.Tables("p_etlate_persnel"))
                Catch
                End Try
                ' Row counters return to 1 so this row's values fall into the same columns as the
                ' first row's headers.
                name_p = Trim(DataGridView1.Rows(j).Cells(1).Value.ToString)
                ' Column 1 holds the employee name shown on the report row.
                jam_mazaya_satr = 1
                jam_kosorat_satr = 1
                jam_tahodat_satr = 1
                ' For each work item, reads the employee's recorded day, count, hour and minute
                ' values and formats them into one line of the work cell.
                If dt_sematha_daterez.Rows.Count > 0 Then
                    Dim dt_karkard_eydy As New DataTable
                    Dim eydy As String
                    For z As Integer = 0 To dt_sematha_daterez.Rows.Count - 1
                        Dim rooz As Integer = 0
                        Dim saat As Integer = 0
                        Dim daghighe As Integer = 0
                        eydy = "0"
                        ' This item is matched by exact name. Every other item is matched by a
                        ' LIKE pattern on its name. Both queries only take rows whose noe contains
                        ' k.
                        If Trim(dt_sematha_daterez.Rows(z).Item(0).ToString) = "کارکرد عیدی" Then
                            dt_karkard_eydy = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(j).Cells(0).Value.ToString), "'", "''") & "' and name = '" & Replace(Trim(dt_sematha_daterez.Rows(z).Item(0).ToString), "'", "''") & "' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                        Else
                            ' Quotes in the code and name are doubled before being placed inside
                            ' the SQL literals.
                            dt_karkard_eydy = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(j).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dt_sematha_daterez.Rows(z).Item(0).ToString), "'", "''") & "%' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                        End If

                        ' A row name holding the day or the count word sets rooz, the hour word
                        ' sets saat, and the minute word sets daghighe. A later row overwrites an
                        ' earlier value of the same kind.
                        If dt_karkard_eydy.Rows.Count > 0 Then
                            For ii As Integer = 0 To dt_karkard_eydy.Rows.Count - 1
                                If InStr(dt_karkard_eydy.Rows(ii).Item(0).ToString, "روز") <> 0 Then
                                    rooz = Val(dt_karkard_eydy.Rows(ii).Item(1).ToString)
                                End If
                                If InStr(dt_karkard_eydy.Rows(ii).Item(0).ToString, "مورد") <> 0 Then
                                    rooz = Val(dt_karkard_eydy.Rows(ii).Item(1).ToString)
                                End If
                                If InStr(dt_karkard_eydy.Rows(ii).Item(0).ToString, "ساعت") <> 0 Then
                                    saat = Val(dt_karkard_eydy.Rows(ii).Item(1).ToString)
                                End If
                                If InStr(dt_karkard_eydy.Rows(ii).Item(0).ToString, "دقیقه") <> 0 Then
                                    daghighe = Val(dt_karkard_eydy.Rows(ii).Item(1).ToString)
                                End If

                            Next
                        End If

                        ' Formatting cases: rooz 2, saat 3, daghighe 0 gives "2 _ 3 : 0"; rooz 0,
                        ' saat 1, daghighe 30 gives "1 : 30"; rooz 5 alone gives "5". When all
                        ' three are zero, the line keeps the "0" it started with.
                        If rooz > 0 And (saat > 0 Or daghighe > 0) Then
                            eydy = rooz.ToString & " _ " & saat.ToString & " : " & daghighe.ToString
                        End If
                        If rooz = 0 And (saat > 0 Or daghighe > 0) Then
                            eydy = saat.ToString & " : " & daghighe.ToString
                        End If
                        If rooz > 0 And (saat = 0 And daghighe = 0) Then
                            eydy = rooz.ToString
                        End If
                        ' Each item adds exactly one line, keeping this cell aligned with the
                        ' lines of karkard.
                        If satr_karkard = "" Then
                            satr_karkard = eydy
                        Else
                            satr_karkard = satr_karkard & vbCrLf & eydy
                        End If


                    Next
                Else
                    ' With no work items, this branch leaves satr_karkard empty. The only line it
                    ' can receive then comes from the column carrying the work label.
                    Dim eydy As String
                    eydy = ""
                    If satr_karkard = "" Then
                        satr_karkard = eydy
                    Else
                        satr_karkard = satr_karkard & vbCrLf & eydy
                    End If

                End If
                ' First pass over the amount columns. It formats each value and routes visible
                ' columns into benefit, deduction or obligation cells by their name prefix, and
                ' collects the totals.
                For i As Integer = 2 To DataGridView1.Columns.Count - 1
                    Dim str As String = ""
                    Try
                        ' Commas are removed before conversion and put back by the format. For
                        ' example, 1234567 becomes "1,234,567". A blank or non-numeric cell raises
                        ' an error and becomes "0".
                        str = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(j).Cells(i).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        str = "0"
                    End Try
                    ' A zero formats to an empty string under this pattern, so Val gives 0 and the
                    ' cell shows "0". A formatted "1,234" gives Val 1, so it is kept.
                    If Val(str) = 0 Then
                        str = "0"
                    End If
                    ' Hidden columns add neither a header nor a value, so hiding a column removes
                    ' it from every row.
                    If DataGridView1.Columns(i).Visible = True Then
                        ' Benefit columns are those whose name starts with M, plus sum_moavage.
                        If Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(i).Name) = "sum_moavage" Then

                            ' The column carrying the work label goes to the work cell instead of
                            ' the benefit columns, where it lands after the item lines.
                            If Trim(DataGridView1.Columns(i).HeaderText) <> "کارکرد موثر" Then
                                ' Benefits rotate 1, 2, 3, 1. Visible benefit columns A, B, C and
                                ' D put A and D in the first column, B in the second and C in the
                                ' third.
                                If jam_mazaya_satr = 1 Then
                                    ' Headers are collected only on the first data row. Every row
                                    ' shares the same grid columns, so later rows follow the same
                                    ' layout.
                                    If j = 1 Then
                                        If maz1 = "" Then
                                            maz1 = Trim(DataGridView1.Columns(i).HeaderText)
                                        Else
                                            maz1 = maz1 & vbCrLf & Trim(DataGridView1.Columns(i).HeaderText)
                                        End If


                                    End If
                                    If satr_mazaya1 = "" Then
                                        satr_mazaya1 = str
                                    Else
                                        satr_mazaya1 = satr_mazaya1 & vbCrLf & str
                                    End If

                                    jam_mazaya_satr = 2
                                ElseIf jam_mazaya_satr = 2 Then
                                    If j = 1 Then
                                        If maz2 = "" Then
                                            maz2 = Trim(DataGridView1.Columns(i).HeaderText)
                                        Else
                                            maz2 = maz2 & vbCrLf & Trim(DataGridView1.Columns(i).HeaderText)
                                        End If
                                    End If
                                    If satr_mazaya2 = "" Then
                                        satr_mazaya2 = str
                                    Else
                                        satr_mazaya2 = satr_mazaya2 & vbCrLf & str
                                    End If


                                    jam_mazaya_satr = 3
                                ElseIf jam_mazaya_satr = 3 Then
                                    If j = 1 Then
                                        If maz3 = "" Then
                                            maz3 = Trim(DataGridView1.Columns(i).HeaderText)
                                        Else
                                            maz3 = maz3 & vbCrLf & Trim(DataGridView1.Columns(i).HeaderText)
                                        End If
                                    End If
                                    If satr_mazaya3 = "" Then
                                        satr_mazaya3 = str
                                    Else
                                        satr_mazaya3 = satr_mazaya3 & vbCrLf & str
                                    End If

                                    jam_mazaya_satr = 1
                                End If
                            Else
                                ' Appended after the work item lines, matching the fixed label
                                ' placed last in karkard.
                                If satr_karkard = "" Then
                                    satr_karkard = str
                                Else
                                    satr_karkard = satr_karkard & vbCrLf & str
                                End If

                            End If

                        ElseIf Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "v" Or Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "m" Or Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "s" Then
                            ' Of the columns starting with o, v, m or s, only those starting with
                            ' o or v and these named columns become deductions. Any other column
                            ' in that prefix group is not shown.
                            If Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "v" Or Trim(DataGridView1.Columns(i).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(i).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(i).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(i).Name) = "sum_moavage_k" Then
                                ' Deductions rotate over three columns in the same way as
                                ' benefits.
                                If jam_kosorat_satr = 1 Then
                                    If j = 1 Then
                                        If kos1 = "" Then
                                            kos1 = Trim(DataGridView1.Columns(i).HeaderText)
                                        Else
                                            kos1 = kos1 & vbCrLf & Trim(DataGridView1.Columns(i).HeaderText)
                                        End If

                                    End If
                                    If satr_kosorat1 = "" Then
                                        satr_kosorat1 = str
                                    Else
                                        satr_kosorat1 = satr_kosorat1 & vbCrLf & str
                                    End If

                                    jam_kosorat_satr = 2
                                ElseIf jam_kosorat_satr = 2 Then
                                    If j = 1 Then
                                        If kos2 = "" Then
                                            kos2 = Trim(DataGridView1.Columns(i).HeaderText)
                                        Else
                                            kos2 = kos2 & vbCrLf & Trim(DataGridView1.Columns(i).HeaderText)
                                        End If
                                    End If
                                    If satr_kosorat2 = "" Then
                                        satr_kosorat2 = str
                                    Else
                                        satr_kosorat2 = satr_kosorat2 & vbCrLf & str
                                    End If


                                    jam_kosorat_satr = 3
                                ElseIf jam_kosorat_satr = 3 Then
                                    If j = 1 Then
                                        If kos3 = "" Then
                                            kos3 = Trim(DataGridView1.Columns(i).HeaderText)
                                        Else
                                            kos3 = kos3 & vbCrLf & Trim(DataGridView1.Columns(i).HeaderText)
                                        End If
                                    End If
                                    If satr_kosorat3 = "" Then
                                        satr_kosorat3 = str
                                    Else
                                        satr_kosorat3 = satr_kosorat3 & vbCrLf & str
                                    End If


                                    jam_kosorat_satr = 1
                                End If
                            End If

                        ElseIf Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "t" Then
                            ' Obligation columns, named with a leading t, alternate between two
                            ' columns: 1, 2, 1.
                            If jam_tahodat_satr = 1 Then
                                If j = 1 Then
                                    If tah1 = "" Then
                                        tah1 = Trim(DataGridView1.Columns(i).HeaderText)
                                    Else
                                        tah1 = tah1 & vbCrLf & Trim(DataGridView1.Columns(i).HeaderText)
                                    End If
                                End If
                                If satr_tahodat1 = "" Then
                                    satr_tahodat1 = str
                                Else
                                    satr_tahodat1 = satr_tahodat1 & vbCrLf & str
                                End If

                                jam_tahodat_satr = 2
                            ElseIf jam_tahodat_satr = 2 Then
                                If j = 1 Then
                                    If tah2 = "" Then
                                        tah2 = Trim(DataGridView1.Columns(i).HeaderText)
                                    Else
                                        tah2 = tah2 & vbCrLf & Trim(DataGridView1.Columns(i).HeaderText)
                                    End If
                                End If
                                If satr_tahodat2 = "" Then
                                    satr_tahodat2 = str
                                Else
                                    satr_tahodat2 = satr_tahodat2 & vbCrLf & str
                                End If


                                jam_tahodat_satr = 1
                            End If
                        End If
                    End If
                    ' These totals are added to the totals cell whether or not their columns are
                    ' visible, in column order, one line each.
                    If Trim(DataGridView1.Columns(i).Name) = "sum_mazaya" Or Trim(DataGridView1.Columns(i).Name) = "sum_kosorat" Or Trim(DataGridView1.Columns(i).Name) = "sum_tahodatt" Or Trim(DataGridView1.Columns(i).Name) = "sum_daryafti" Then
                        If satr_kol = "" Then
                            satr_kol = str
                        Else
                            satr_kol = satr_kol & vbCrLf & str
                        End If
                    End If
                Next
                ' Second pass over the columns. It runs after the first so the visible insurance
                ' and tax base values come after all the totals in the same cell.
                For i As Integer = 2 To DataGridView1.Columns.Count - 1
                    Dim str As String = ""
                    Try
                        str = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(j).Cells(i).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        str = "0"
                    End Try
                    If Val(str) = 0 Then
                        str = "0"
                    End If
                    If DataGridView1.Columns(i).Visible = True Then
                        ' Each base value adds one line to the totals cell and marks that the
                        ' column was shown.
                        If Trim(DataGridView1.Columns(i).Name) = "bime_mashmol" Then
                            If satr_kol = "" Then
                                satr_kol = str
                            Else
                                satr_kol = satr_kol & vbCrLf & str
                            End If
                            bazmande = True

                        End If
                        If Trim(DataGridView1.Columns(i).Name) = "bime_mashmol_baznashastagi" Then

                            If satr_kol = "" Then
                                satr_kol = str
                            Else
                                satr_kol = satr_kol & vbCrLf & str
                            End If
                            bimebazneshategi = True
                        End If
                        If Trim(DataGridView1.Columns(i).Name) = "maliat_mashmol" Then

                            If satr_kol = "" Then
                                satr_kol = str
                            Else
                                satr_kol = satr_kol & vbCrLf & str
                            End If
                            maliat = True
                        End If
                    End If

                Next
                ' The last grid row is not added as a report row. Its packed cells become the
                ' jam_* parameters printed as the report's summary.
                If j = DataGridView1.Rows.Count - 1 Then
                    jam_mazaya1 = satr_mazaya1
                    jam_mazaya2 = satr_mazaya2
                    jam_mazaya3 = satr_mazaya3
                    jam_kosorat1 = satr_kosorat1
                    jam_kosorat2 = satr_kosorat2
                    jam_kosorat3 = satr_kosorat3
                    jam_toahodat1 = satr_tahodat1
                    jam_toahodat2 = satr_tahodat2
                    jam_kol = satr_kol

                Else
                    ' Every other row becomes a hogog row, with j stored as its row number. For
                    ' example, a grid of 5 rows gives report rows 1 to 3, and row 4 is the
                    ' summary.
                    dt.Tables("hogog").Rows.Add(code_p, name_p, satr_karkard, satr_mazaya1, satr_mazaya2, satr_mazaya3, satr_kosorat1, satr_kosorat2, satr_kosorat3, satr_tahodat1, satr_tahodat2, satr_kol, j)
                End If
            Next


        End If

        ' The data source is set after all rows and pictures are in dt, so the report reads the
        ' completed tables.
        rpt.SetDataSource(dt)

        Dim samat1, samat2, samat3, name1, name2, name3 As String
        samat1 = ""
        samat2 = ""
        samat3 = ""
        name1 = ""
        name2 = ""
        name3 = ""
        Dim dtsam As New DataTable
        Dim tarikh As String
        tarikh = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/01"
        ' The signatory lookups below compare their date ranges with set_data.date_roze.
        tarikh = set_data.date_roze
        ' The first, second and third signatories whose range covers tarikh are read separately. Only
        ' the first matching row of each is used, and a missing signatory leaves an empty title
        ' and name.
        dtsam = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'اول' " & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsam.Rows.Count > 0 Then
            samat1 = Trim(dtsam.Rows(0).Item(0).ToString)
            name1 = Trim(dtsam.Rows(0).Item(1).ToString)
        End If
        dtsam = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم' " & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsam.Rows.Count > 0 Then
            samat2 = Trim(dtsam.Rows(0).Item(0).ToString)
            name2 = Trim(dtsam.Rows(0).Item(1).ToString)
        End If
        dtsam = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم' " & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsam.Rows.Count > 0 Then
            samat3 = Trim(dtsam.Rows(0).Item(0).ToString)
            name3 = Trim(dtsam.Rows(0).Item(1).ToString)
        End If

        ' Each signatory title and name is passed even when empty, so the report always receives
        ' all six values.
        rpt.SetParameterValue("samat1", samat1)
        rpt.SetParameterValue("name1", name1)
        rpt.SetParameterValue("samat2", samat2)
        rpt.SetParameterValue("name2", name2)
        rpt.SetParameterValue("samat3", samat3)
        rpt.SetParameterValue("name3", name3)
        ' Only this flag from the second pass reaches the report.
        rpt.SetParameterValue("bimebazneshategi", bimebazneshategi)
        rpt.SetParameterValue("sal", (Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text)))
        rpt.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
        rpt.SetParameterValue("estakhdam", Trim((G_Frm_M_gozaresh_Hogog01a.te2.Text)))
        If set_narmafzar.NoeMali = 3 Then
            rpt.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rpt.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If
        ' With CheckBx2 ticked, the print date is left blank. Otherwise dRemoteDate is converted
        ' by tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rpt.SetParameterValue("tarikh", "")
        Else
            rpt.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        rpt.SetParameterValue("karkard", karkard)
        rpt.SetParameterValue("mazaya1", maz1)
        rpt.SetParameterValue("mazaya2", maz2)
        rpt.SetParameterValue("mazaya3", maz3)

        rpt.SetParameterValue("kosorat1", kos1)
        rpt.SetParameterValue("kosorat2", kos2)
        rpt.SetParameterValue("kosorat3", kos3)
        rpt.SetParameterValue("taahodat1", tah1)
        rpt.SetParameterValue("taahodat2", tah2)


        rpt.SetParameterValue("jam_mazaya1", jam_mazaya1)
        rpt.SetParameterValue("jam_mazaya2", jam_mazaya2)
        rpt.SetParameterValue("jam_mazaya3", jam_mazaya3)
        rpt.SetParameterValue("jam_kosorat1", jam_kosorat1)
        rpt.SetParameterValue("jam_kosorat2", jam_kosorat2)
        rpt.SetParameterValue("jam_kosorat3", jam_kosorat3)
        rpt.SetParameterValue("jam_taahodat1", jam_toahodat1)
        rpt.SetParameterValue("jam_taahodat2", jam_toahodat2)
        rpt.SetParameterValue("jam_kol", jam_kol)
        ' C2 index 2 selects the title for the arrears list. Every other selection uses the
        ' regular payroll list title.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            rpt.SetParameterValue("Noe", "لیست معوقه حقوق و مزایا ماه")

        Else
            rpt.SetParameterValue("Noe", "لیست حقوق و مزایا ماه")

        End If

        ' ShowDialog blocks until the viewer is closed, so the report stays alive while it is
        ' shown.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
        ' The viewer's source is cleared before the report is closed and disposed, so the shared
        ' viewer form keeps no reference to a disposed report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rpt.Close()
        rpt.Dispose()

    End Sub

End Class
