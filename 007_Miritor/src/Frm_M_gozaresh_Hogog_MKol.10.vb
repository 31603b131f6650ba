' Builds and shows a payroll list report for the selected year, month and employment code from the
' rows and columns already loaded in DataGridView1. A stored procedure first supplies the extra
' work types, and each type is then looked up per person to fill the work column. Every visible
' grid column is routed by the first letter of its name into one of three benefit slots, three
' deduction slots or two obligation slots. The last grid row becomes the totals line and the other
' rows become detail rows. Signatories valid on the current date, plus header values from
' G_Frm_M_gozaresh_Hogog01a, are set as report parameters before the report is shown modally.
Imports System.Data.SqlClient

Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits Form

    ''' <summary>
    ''' Reads its year, month and employment code from G_Frm_M_gozaresh_Hogog01a, so that form's
    ''' controls must be filled before this runs.
    ''' </summary>
    Private Sub printDeh()
        ' The unnumbered names (mazaya1, kosorat1, taahodat1 and so on) hold newline-joined column
        ' captions taken from the first data row, and the jam_ names hold the matching values from
        ' the totals row.
        Dim mazaya1, mazaya2, mazaya3, taahodat1, taahodat2, jam_mazaya1, jam_mazaya2, jam_mazaya3, jam_taahodat1, jam_taahodat2, jam_kol As String
        Dim kosorat1, kosorat2, kosorat3, jam_kosorat1, jam_kosorat2, jam_kosorat3 As String
        Dim name_karkard_digar, tarikh As String
        mazaya1 = ""
        mazaya2 = ""
        mazaya3 = ""
        kosorat1 = ""
        kosorat2 = ""
        kosorat3 = ""
        taahodat1 = ""
        taahodat2 = ""
        Dim bimebazneshategi, kosorat_bimeh_bazneshaste, kosorat_daryafti_maliat As Boolean
        kosorat_bimeh_bazneshaste = False
        bimebazneshategi = False
        kosorat_daryafti_maliat = False
        ' count, mmj1 and mmj3 are round-robin cursors that pick which benefit, deduction or
        ' obligation slot the next matching column goes to.
        Dim count, i, mmj1, mmj3 As Integer
        count = 1
        mmj1 = 1
        mmj3 = 1
        name_karkard_digar = ""
        Dim ds11 As New DataSet1
        ' Holds one row per extra work type, with its name from column 9 and its type from column
        ' 13 of the stored procedure result; every grid row is later looked up against this list.
        Dim MyTableKarkardha As New DataTable
        MyTableKarkardha.Columns.Add("name")
        MyTableKarkardha.Columns.Add("noe")

        ' The work types are only loaded when the grid has rows, so an empty grid leaves only the
        ' fixed label added below.
        If DataGridView1.Rows.Count > 0 Then
            Dim tab_Ev_etelaet_Mahane_Exis As New DataTable
            Dim dataad_Ev_etelaet_Mahane_Exis As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            dataad_Ev_etelaet_Mahane_Exis.SelectCommand.CommandType = CommandType.StoredProcedure
            dataad_Ev_etelaet_Mahane_Exis.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            dataad_Ev_etelaet_Mahane_Exis.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim((G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
            dataad_Ev_etelaet_Mahane_Exis.Fill(tab_Ev_etelaet_Mahane_Exis)
            Dim dv1 As DataView = tab_Ev_etelaet_Mahane_Exis.DefaultView
            ' Keeps rows of the chosen employment code and the current organisation codes, and
            ' drops the Persian literal excluded here and any row with olaviat 10; the same
            ' DataView is read below through DefaultView.
            dv1.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            If tab_Ev_etelaet_Mahane_Exis.DefaultView.Count > 0 Then
                ' Each surviving row contributes its name both to the report caption list and to
                ' MyTableKarkardha, so the caption order matches the value order built per person.
                For i = 0 To tab_Ev_etelaet_Mahane_Exis.DefaultView.Count - 1
                    If name_karkard_digar = "" Then
                        name_karkard_digar = Trim(tab_Ev_etelaet_Mahane_Exis.DefaultView.Item(i).Item(9).ToString())
                    Else
                        name_karkard_digar = name_karkard_digar + vbNewLine + Trim(tab_Ev_etelaet_Mahane_Exis.DefaultView.Item(i).Item(9).ToString())
                    End If
                    MyTableKarkardha.Rows.Add(Trim(tab_Ev_etelaet_Mahane_Exis.DefaultView.Item(i).Item(9).ToString()), Trim(tab_Ev_etelaet_Mahane_Exis.DefaultView.Item(i).Item(13).ToString()))
                Next
            End If
        End If

        ' The fixed label is always appended last, so the caption list ends with it whether or not
        ' any other work types were found.
        If name_karkard_digar = "" Then
            name_karkard_digar = "کارکرد موثر"
        Else
            name_karkard_digar = name_karkard_digar + vbNewLine + "کارکرد موثر"

        End If

        ' rep_set.seting is applied before any data source or parameter is set on the report.
        Dim rep As New rep_mohasebe_hogogDeh
        rep_set.seting(rep)

        jam_mazaya1 = ""
        jam_mazaya2 = ""
        jam_mazaya3 = ""
        jam_kosorat1 = ""
        jam_kosorat2 = ""
        jam_kosorat3 = ""
        jam_taahodat1 = ""
        jam_taahodat2 = ""
        jam_kol = ""
        '==============================
        If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then
            Dim shrhm_mozaf, name_persnel, satr_karkard, satr_mazaya1, satr_mazaya2, satr_mazaya3, satr_kosorat1, satr_kosorat2, satr_kosorat3, satr_taahodat1, satr_taahodat2, satr_kol, kol As String
            For i = 1 To DataGridView1.Rows.Count - 1

                shrhm_mozaf = ""
                name_persnel = ""
                satr_karkard = ""
                satr_mazaya1 = ""
                satr_mazaya2 = ""
                satr_mazaya3 = ""
                satr_kosorat1 = ""
                satr_kosorat2 = ""
                satr_kosorat3 = ""
                satr_taahodat1 = ""
                satr_taahodat2 = ""
                satr_kol = ""


                ' Column 0 holds the personnel code and column 1 the name; later columns from
                ' index 2 hold the amounts.
                shrhm_mozaf = Trim(DataGridView1.Rows.Item(i).Cells(0).Value.ToString)

                '=================================
                Dim dbb2 As String = "select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
                Dim da2 As New SqlDataAdapter(dbb2, Fensaro.set_data.con)
                da2.SelectCommand.Parameters.AddWithValue("@code_p", shrhm_mozaf)
                da2.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
                da2.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                da2.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
                da2.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
                da2.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Dim dt2 As New DataTable
                ' The picture lookup fills the typed p_etlate_persnel table, which grows with one
                ' fill per row, and any failure is swallowed so the report still prints without
                ' pictures.
                Try

                    da2.Fill(ds11.Tables("p_etlate_persnel"))
                Catch
                End Try

                '==================================
                name_persnel = Trim(DataGridView1.Rows.Item(i).Cells(1).Value.ToString)
                ' The slot cursors restart for every row, so each column lands in the same slot on
                ' every row and lines up with the captions captured on row 1.
                count = 1
                mmj1 = 1
                mmj3 = 1
                If MyTableKarkardha.Rows.Count > 0 Then
                    Dim tab_karkard_digar As New DataTable
                    For v = 0 To MyTableKarkardha.Rows.Count - 1
                        Dim sa_k_Et_Mah As Integer = 0
                        Dim sa_k_Et_Mah_Mo As Integer = 0
                        Dim sa_k_Et_Mah_Da As Integer = 0
                        Dim name_kar_et_mah As String = "0"
                        Dim db_kol_karkard_digar As String
                        ' The one Persian literal tested here is matched exactly by name, while
                        ' every other work type uses a contains match through LIKE, which can
                        ' return rows for several similar names.
                        If Trim(MyTableKarkardha.Rows(v)(0).ToString) = "کارکرد عیدی" Then
                            db_kol_karkard_digar = " select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and name = @name and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

                        Else
                            db_kol_karkard_digar = " select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and name like N'%' + @name + N'%' and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

                        End If
                        Dim da_karkard As New SqlDataAdapter(db_kol_karkard_digar, Fensaro.set_data.con)
                        da_karkard.SelectCommand.Parameters.AddWithValue("@code_estakhdam", Val(G_Frm_M_gozaresh_Hogog01a.te1.Text))
                        da_karkard.SelectCommand.Parameters.AddWithValue("@sal_jari", Val(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                        ' The month is the combo box index plus one, so index 0 maps to month 1.
                        da_karkard.SelectCommand.Parameters.AddWithValue("@mah_jari", Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)
                        da_karkard.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows.Item(i).Cells(0).Value.ToString))
                        da_karkard.SelectCommand.Parameters.AddWithValue("@name", Trim(MyTableKarkardha.Rows(v)(0).ToString))
                        da_karkard.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
                        da_karkard.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        da_karkard.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
                        da_karkard.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
                        da_karkard.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        ' A new table is made for each work type so rows from the previous type
                        ' never carry over.
                        tab_karkard_digar = New DataTable
                        da_karkard.Fill(tab_karkard_digar)

                        If tab_karkard_digar.Rows.Count > 0 Then
                            ' Each returned row is classified by the unit word inside its name;
                            ' the first two literals set the leading number, the third the middle
                            ' number and the fourth the last. When several rows match, the last
                            ' one wins.
                            For o = 0 To tab_karkard_digar.Rows.Count - 1
                                If InStr(tab_karkard_digar.Rows(o)(0).ToString, "روز") <> 0 Then
                                    sa_k_Et_Mah = Val(tab_karkard_digar.Rows(o)(1).ToString)
                                End If
                                If InStr(tab_karkard_digar.Rows(o)(0).ToString, "مورد") <> 0 Then
                                    sa_k_Et_Mah = Val(tab_karkard_digar.Rows(o)(1).ToString)
                                End If
                                If InStr(tab_karkard_digar.Rows(o)(0).ToString, "ساعت") <> 0 Then
                                    sa_k_Et_Mah_Mo = Val(tab_karkard_digar.Rows(o)(1).ToString)
                                End If
                                If InStr(tab_karkard_digar.Rows(o)(0).ToString, "دقیقه") <> 0 Then
                                    sa_k_Et_Mah_Da = Val(tab_karkard_digar.Rows(o)(1).ToString)
                                End If
                            Next
                        End If

                        ' Three formats are possible: with 3, 2 and 15 the text is "3 _ 2 : 15";
                        ' with 0, 2 and 15 it is "2 : 15"; with 3, 0 and 0 it is "3". When all are
                        ' zero, the initial "0" is kept.
                        If sa_k_Et_Mah > 0 And (sa_k_Et_Mah_Mo > 0 Or sa_k_Et_Mah_Da > 0) Then


                            name_kar_et_mah = sa_k_Et_Mah.ToString() + " _ " + sa_k_Et_Mah_Mo.ToString + " : " + sa_k_Et_Mah_Da.ToString
                        End If
                        If sa_k_Et_Mah = 0 And (sa_k_Et_Mah_Mo > 0 Or sa_k_Et_Mah_Da > 0) Then

                            name_kar_et_mah = sa_k_Et_Mah_Mo.ToString + " : " + sa_k_Et_Mah_Da.ToString
                        End If
                        If sa_k_Et_Mah > 0 And sa_k_Et_Mah_Mo = 0 And sa_k_Et_Mah_Da = 0 Then

                            name_kar_et_mah = sa_k_Et_Mah.ToString
                        End If
                        ' Values are joined with line breaks, one per work type, so they line up
                        ' with the caption list built from MyTableKarkardha.
                        If satr_karkard = "" Then
                            satr_karkard = name_kar_et_mah
                        Else
                            satr_karkard = satr_karkard + vbNewLine + name_kar_et_mah
                        End If

                    Next
                Else


                    ' With no extra work types an empty string is appended, which leaves
                    ' satr_karkard empty for the column loop to fill.
                    Dim name_kar_et_mah2 As String = ""

                    If satr_karkard = "" Then
                        satr_karkard = name_kar_et_mah2
                    Else
                        satr_karkard = satr_karkard + vbNewLine + name_kar_et_mah2
                    End If
                End If

                ' First pass over the amount columns, routing each visible column into a benefit,
                ' deduction or obligation slot and collecting the summary columns.
                For e = 2 To DataGridView1.Columns.Count - 1
                    kol = ""
                    Try

                        ' Strips thousand separators, converts to Decimal and reformats with
                        ' grouping, so "1234567" becomes "1,234,567". Text that cannot convert, or
                        ' an empty or null cell, falls to the Catch and yields "0".
                        kol = Format(Val(CDec(Replace(Trim(DataGridView1.Rows.Item(i).Cells(e).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        kol = "0"
                    End Try
                    ' Formatting zero with "#" digits produces an empty string, and Val of that is
                    ' 0, so zero amounts print as "0". Val reads only up to the first comma, but
                    ' any nonzero amount still passes.
                    If Val(kol) = 0 Then
                        kol = "0"
                    End If
                    If DataGridView1.Columns(e).Visible = True Then

                        ' A column whose name starts with "s" only counts as a benefit when it is
                        ' sum_moavage; any other "s" column falls through to the deduction test
                        ' below.
                        Dim st As String = Mid(Trim(DataGridView1.Columns(e).Name), 1, 1)
                        If (st = "M" Or st = "s") AndAlso (Mid(Trim(DataGridView1.Columns(e).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(e).Name) = "sum_moavage") Then

                            ' The column captioned with the fixed work label is not a benefit; its
                            ' value is appended to the work column after the looked-up work
                            ' values, matching the caption that name_karkard_digar ends with.
                            If Trim(DataGridView1.Columns(e).HeaderText) <> "کارکرد موثر" Then
                                If count = 1 Then
                                    ' Captions are gathered only on the first data row, because
                                    ' every later row yields the same column-to-slot mapping.
                                    If i = 1 Then
                                        If mazaya1 = "" Then
                                            mazaya1 = Trim(DataGridView1.Columns(e).HeaderText)
                                        Else
                                            mazaya1 = mazaya1 & vbNewLine & Trim(DataGridView1.Columns(e).HeaderText)
                                        End If
                                    End If
                                    If satr_mazaya1 = "" Then
                                        satr_mazaya1 = kol
                                    Else
                                        satr_mazaya1 = satr_mazaya1 & vbNewLine & kol
                                    End If
                                    ' Benefit columns cycle through slots 1, 2, 3 and back to 1,
                                    ' so the fourth benefit column goes under slot 1 again on a
                                    ' new line.
                                    count = 2
                                ElseIf count = 2 Then
                                    If i = 1 Then
                                        If mazaya2 = "" Then
                                            mazaya2 = Trim(DataGridView1.Columns(e).HeaderText)
                                        Else
                                            mazaya2 = mazaya2 & vbNewLine & Trim(DataGridView1.Columns(e).HeaderText)
                                        End If
                                    End If

                                    If satr_mazaya2 = "" Then
                                        satr_mazaya2 = kol
                                    Else
                                        satr_mazaya2 = satr_mazaya2 & vbNewLine & kol
                                    End If
                                    count = 3
                                ElseIf count = 3 Then
                                    If i = 1 Then
                                        If mazaya3 = "" Then
                                            mazaya3 = Trim(DataGridView1.Columns(e).HeaderText)
                                        Else
                                            mazaya3 = mazaya3 & vbNewLine & Trim(DataGridView1.Columns(e).HeaderText)
                                        End If
                                    End If
                                    If satr_mazaya3 = "" Then
                                        satr_mazaya3 = kol
                                    Else
                                        satr_mazaya3 = satr_mazaya3 & vbNewLine & kol
                                    End If
                                    count = 1
                                End If
                            Else
                                If satr_karkard = "" Then
                                    satr_karkard = kol
                                Else
                                    satr_karkard = satr_karkard & vbNewLine & kol
                                End If
                            End If
                        ElseIf st = "o" Or st = "v" Or st = "m" Or st = "s" Then
                            ' Deductions are columns starting with "o" or "v" plus five named
                            ' columns; a visible column matching none of these is left out of
                            ' every slot.
                            If Mid(Trim(DataGridView1.Columns(e).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(e).Name), 1, 1) = "v" Or Trim(DataGridView1.Columns(e).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(e).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(e).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(e).Name) = "sum_moavage_k" Then

                                ' Deductions cycle through three slots in the same way as
                                ' benefits, using mmj1.
                                If mmj1 = 1 Then
                                    If i = 1 Then
                                        If kosorat1 = "" Then
                                            kosorat1 = Trim(DataGridView1.Columns(e).HeaderText)
                                        Else
                                            kosorat1 = kosorat1 & vbNewLine & Trim(DataGridView1.Columns(e).HeaderText)
                                        End If
                                    End If
                                    If satr_kosorat1 = "" Then
                                        satr_kosorat1 = kol
                                    Else
                                        satr_kosorat1 = satr_kosorat1 & vbNewLine & kol
                                    End If
                                    mmj1 = 2
                                ElseIf mmj1 = 2 Then
                                    If i = 1 Then
                                        If kosorat2 = "" Then
                                            kosorat2 = Trim(DataGridView1.Columns(e).HeaderText)
                                        Else
                                            kosorat2 = kosorat2 & vbNewLine & Trim(DataGridView1.Columns(e).HeaderText)
                                        End If
                                    End If
                                    If satr_kosorat2 = "" Then
                                        satr_kosorat2 = kol
                                    Else
                                        satr_kosorat2 = satr_kosorat2 & vbNewLine & kol
                                    End If
                                    mmj1 = 3
                                ElseIf mmj1 = 3 Then
                                    If i = 1 Then
                                        If kosorat3 = "" Then
                                            kosorat3 = Trim(DataGridView1.Columns(e).HeaderText)
                                        Else
                                            kosorat3 = kosorat3 & vbNewLine & Trim(DataGridView1.Columns(e).HeaderText)
                                        End If
                                    End If
                                    If satr_kosorat3 = "" Then
                                        satr_kosorat3 = kol
                                    Else
                                        satr_kosorat3 = satr_kosorat3 & vbNewLine & kol
                                    End If
                                    mmj1 = 1
                                End If
                            End If
                        ElseIf st = "t" Then

                            ' Obligation columns alternate between only two slots through mmj3.
                            If mmj3 = 1 Then
                                If i = 1 Then
                                    If taahodat1 = "" Then
                                        taahodat1 = Trim(DataGridView1.Columns(e).HeaderText)
                                    Else
                                        taahodat1 = taahodat1 & vbNewLine & Trim(DataGridView1.Columns(e).HeaderText)
                                    End If
                                End If
                                If satr_taahodat1 = "" Then
                                    satr_taahodat1 = kol
                                Else
                                    satr_taahodat1 = satr_taahodat1 & vbNewLine & kol
                                End If
                                mmj3 = 2
                            ElseIf mmj3 = 2 Then
                                If i = 1 Then
                                    If taahodat2 = "" Then
                                        taahodat2 = Trim(DataGridView1.Columns(e).HeaderText)
                                    Else
                                        taahodat2 = taahodat2 & vbNewLine & Trim(DataGridView1.Columns(e).HeaderText)
                                    End If
                                End If
                                If satr_taahodat2 = "" Then
                                    satr_taahodat2 = kol
                                Else
                                    satr_taahodat2 = satr_taahodat2 & vbNewLine & kol
                                End If
                                mmj3 = 1
                            End If
                        End If
                    End If

                    ' The four summary columns are collected even when hidden, in their grid
                    ' order, into the last column of the row.
                    If Trim(DataGridView1.Columns(e).Name) = "sum_mazaya" Or Trim(DataGridView1.Columns(e).Name) = "sum_kosorat" Or Trim(DataGridView1.Columns(e).Name) = "sum_tahodatt" Or Trim(DataGridView1.Columns(e).Name) = "sum_daryafti" Then
                        If satr_kol = "" Then
                            satr_kol = kol
                        Else
                            satr_kol = satr_kol & vbNewLine & kol
                        End If
                    End If
                Next


                ' Second pass, needed so the three insurance and tax base columns always follow
                ' the summary values in satr_kol, whatever their position in the grid.
                For e = 2 To DataGridView1.Columns.Count - 1
                    kol = ""
                    Try

                        kol = Format(Val(CDec(Replace(Trim(DataGridView1.Rows.Item(i).Cells(e).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        kol = "0"
                    End Try
                    If Val(kol) = 0 Then
                        kol = "0"
                    End If
                    If DataGridView1.Columns(e).Visible = True Then
                        If Trim(DataGridView1.Columns(e).Name) = "bime_mashmol" Then
                            If satr_kol = "" Then
                                satr_kol = kol
                            Else
                                satr_kol = satr_kol & vbNewLine & kol
                            End If
                            kosorat_bimeh_bazneshaste = True
                        End If
                        If Trim(DataGridView1.Columns(e).Name) = "bime_mashmol_baznashastagi" Then

                            If satr_kol = "" Then
                                satr_kol = kol
                            Else
                                satr_kol = satr_kol & vbNewLine & kol
                            End If
                            ' Only this flag is passed to the report, where it is set if any row
                            ' shows the visible retirement insurance base column.
                            bimebazneshategi = True
                        End If
                        If Trim(DataGridView1.Columns(e).Name) = "maliat_mashmol" Then

                            If satr_kol = "" Then
                                satr_kol = kol
                            Else
                                satr_kol = satr_kol & vbNewLine & kol
                            End If
                            kosorat_daryafti_maliat = True
                        End If
                    End If


                Next


                ' Every row except the last becomes a detail row, with i stored as its sequence
                ' number.
                If i <> DataGridView1.Rows.Count - 1 Then

                    ds11.Tables("hogog").Rows.Add(shrhm_mozaf, name_persnel, satr_karkard, satr_mazaya1, satr_mazaya2, satr_mazaya3, satr_kosorat1, satr_kosorat2, satr_kosorat3, satr_taahodat1, satr_taahodat2, satr_kol, i)
                Else
                    ' The last grid row is taken as the totals line; its slot texts feed the jam_
                    ' parameters instead of becoming a detail row.
                    jam_mazaya1 = satr_mazaya1
                    jam_mazaya2 = satr_mazaya2
                    jam_mazaya3 = satr_mazaya3
                    jam_kosorat1 = satr_kosorat1
                    jam_kosorat2 = satr_kosorat2
                    jam_kosorat3 = satr_kosorat3
                    jam_taahodat1 = satr_taahodat1
                    jam_taahodat2 = satr_taahodat2
                    jam_kol = satr_kol
                End If
            Next

        End If
        ' The data source is set after all rows are added, and it includes the picture rows
        ' fetched per person.
        rep.SetDataSource(ds11)
        Dim samat1, samat2, samat3, name1, name2, name3 As String
        samat1 = ""
        samat2 = ""
        samat3 = ""
        name1 = ""
        name2 = ""
        name3 = ""
        Dim table As New DataTable
        tarikh = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/" & "01"
        Dim dbb As String = ""

        ' The signatory lookup uses set_data.date_roze, which overrides the month-start date built
        ' just above.
        tarikh = set_data.date_roze

        ' A signatory applies when the date falls within its date_as to date_ta range; the three
        ' queries differ only in the Persian rank literal.
        dbb = "select semat,name from amzakonadegan where date_as<=@tarikh and date_ta>=@tarikh and amzakonade=N'اول'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        table = GetAmzakonadegan(dbb, tarikh)

        ' Only the first matching row is used, and a missing signatory leaves both position and
        ' name empty.
        If table.Rows.Count > 0 Then
            samat1 = Trim(table.Rows(0)(0).ToString)
            name1 = Trim(table.Rows(0)(1).ToString)
        End If
        dbb = "select semat,name from amzakonadegan where date_as<=@tarikh and date_ta>=@tarikh and amzakonade=N'دوم'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        table = GetAmzakonadegan(dbb, tarikh)
        If table.Rows.Count > 0 Then
            samat2 = Trim(table.Rows(0)(0).ToString)
            name2 = Trim(table.Rows(0)(1).ToString)
        End If
        dbb = "select semat,name from amzakonadegan where date_as<=@tarikh and date_ta>=@tarikh and amzakonade=N'سوم'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        table = GetAmzakonadegan(dbb, tarikh)
        If table.Rows.Count > 0 Then
            samat3 = Trim(table.Rows(0)(0).ToString)
            name3 = Trim(table.Rows(0)(1).ToString)
        End If
        rep.SetParameterValue("samat1", samat1)
        rep.SetParameterValue("name1", name1)
        rep.SetParameterValue("samat2", samat2)
        rep.SetParameterValue("name2", name2)
        rep.SetParameterValue("samat3", samat3)
        rep.SetParameterValue("name3", name3)
        rep.SetParameterValue("bimebazneshategi", bimebazneshategi)

        rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        rep.SetParameterValue("mah", Trim(DateFunction.set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
        rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        ' When NoeMali is 3, the organisation title is a Persian prefix plus the TDeh text;
        ' otherwise the stored company name is used.
        If set_narmafzar.NoeMali = 3 Then
            rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If
        ' With CheckBx2 checked the print date is left blank; otherwise dRemoteDate is converted
        ' to a Shamsi date string.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep.SetParameterValue("tarikh", "")
        Else
            rep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        rep.SetParameterValue("karkard", name_karkard_digar)
        rep.SetParameterValue("mazaya1", mazaya1)
        rep.SetParameterValue("mazaya2", mazaya2)
        rep.SetParameterValue("mazaya3", mazaya3)
        rep.SetParameterValue("kosorat1", kosorat1)
        rep.SetParameterValue("kosorat2", kosorat2)
        rep.SetParameterValue("kosorat3", kosorat3)
        rep.SetParameterValue("taahodat1", taahodat1)
        rep.SetParameterValue("taahodat2", taahodat2)
        rep.SetParameterValue("jam_mazaya1", jam_mazaya1)
        rep.SetParameterValue("jam_mazaya2", jam_mazaya2)
        rep.SetParameterValue("jam_mazaya3", jam_mazaya3)
        rep.SetParameterValue("jam_kosorat1", jam_kosorat1)
        rep.SetParameterValue("jam_kosorat2", jam_kosorat2)
        rep.SetParameterValue("jam_kosorat3", jam_kosorat3)
        rep.SetParameterValue("jam_taahodat1", jam_taahodat1)
        rep.SetParameterValue("jam_taahodat2", jam_taahodat2)
        rep.SetParameterValue("jam_kol", jam_kol)
        ' Combo index 2 selects the title literal for arrears lists; every other index uses the
        ' regular title.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            rep.SetParameterValue("Noe", "لیست معوقه حقوق و مزایا ماه")
        Else
            rep.SetParameterValue("Noe", "لیست حقوق و مزایا ماه")
        End If
        ' ShowDialog blocks until the viewer closes, so the report is still in use until the next
        ' line runs.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
        ' The viewer is detached before the report is closed and disposed, so the shared form does
        ' not keep a disposed document.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep.Close()
        rep.Dispose()
    End Sub

    Private Function GetAmzakonadegan(ByVal sql As String, ByVal tarikh As String) As DataTable
        Dim da As New SqlDataAdapter(sql, Fensaro.set_data.con)
        da.SelectCommand.Parameters.AddWithValue("@tarikh", tarikh)
        da.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
        da.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        da.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
        da.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
        da.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function
End Class
