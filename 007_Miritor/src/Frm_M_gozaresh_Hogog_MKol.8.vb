' Builds one person's monthly pay slip from a row of DataGridView1, then previews or prints it.
' print_fish gathers three side-by-side lists: work items with their durations, amounts from
' "M"-prefixed and sum_moavage columns, and amounts from "o"/"v"-prefixed and a few named columns.
' It merges them by position into the fish_hogog table of a DataSet1 bound to a rep_fish_hogog1
' report. Durations, the bank account and the balance come from queries run through FishQryTable,
' which adds the shared code_a, code_sh, code_b, code_da and code_dy values to each query. Many
' report inputs are read from controls on G_Frm_M_gozaresh_Hogog01a, so that form must be filled
' before the call.
Imports Fensaro.Publicclass
Imports calriro.FunctionLib
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports calriro
Imports calriro.clsKarKard


Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' row_count is the index of the grid row to print; its cells 0 and 1 supply the person's code
    ''' and name. When noe is "taki" the slip is shown in a viewer; otherwise it is printed. Daemi
    ''' chooses the fixed or the form-supplied employment text.
    ''' </summary>
    Private Sub print_fish(ByVal row_count As Integer, ByVal noe As String, ByVal Daemi As Boolean)
        ' Nothing for a Decimal is 0, so the payable amount stays 0 when the grid has no
        ' sum_daryafti column.
        Dim mablagh_pardakhty As Decimal = Nothing
        ' DataSet1 supplies the fish_hogog rows the report lists and the p_etlate_persnel table
        ' that receives the picture.
        Dim DataSet_mandeh As New DataSet1, ADapter_fish As SqlClient.SqlDataAdapter
        Dim dd As DataTable
        Dim dd1, dd2 As DataTable


        dd = New DataTable
        ' dd holds name, noe and magdar; magdar starts as 0 and later receives a duration text or
        ' a grid value.
        dd.Columns.Add("name") : dd.Columns.Add("noe") : dd.Columns.Add("magdar")
        Dim Kasr_vamha As Double
        Dim Kasr_Karkard As Double
        Dim Kasr_Khakesary As Double
        Dim mablagh_hor As Double
        Dim RptFish As rep_fish_hogog1
        If DataGridView1.Rows.Count > 0 Then
            Dim dt As New DataTable
            ' The stored procedure takes the year from t1's text and the month as c1's
            ' SelectedIndex + 1, so index 0 means month 1.
            Dim da As New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            da.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            da.Fill(dt)
            ' The filter drops the label excluded here and rows with olaviat 10. It keeps only
            ' rows whose employment code and five shared codes match the current selection.
            dt.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If dt.DefaultView.Count > 0 Then
                For i As Integer = 0 To dt.DefaultView.Count - 1
                    ' Columns 9 and 13 are read by position, so reordering the procedure's result
                    ' changes which values land in name and noe.
                    dd.Rows.Add(Trim(dt.DefaultView(i).Item(9).ToString), Trim(dt.DefaultView(i).Item(13).ToString), 0)
                Next
                ' A fixed label row is appended only when the filter kept at least one row; the
                ' grid column with the same header fills its value later.
                dd.Rows.Add("کارکرد موثر", "", 0)
            End If
        End If
        RptFish = New rep_fish_hogog1
        rep_set.seting(RptFish)
        ' dd1 and dd2 become the report's second and third column pairs, each a header text with a
        ' Decimal amount.
        dd1 = New DataTable
        dd2 = New DataTable
        dd1.Columns.Add("name")
        dd1.Columns.Add("magdar", GetType(Decimal))
        dd2.Columns.Add("name")
        dd2.Columns.Add("magdar", GetType(Decimal))
        '###############################################################Eydi########################################################
        If dd.Rows.Count > 0 Then
            Dim dt_Eydi As New DataTable
            ' Each work item gets its own query, and the item's magdar is replaced by a formatted
            ' duration.
            For i As Integer = 0 To dd.Rows.Count - 1
                Dim Ruz As Integer = 0
                Dim Sa As Integer = 0
                Dim Deq As Integer = 0
                Dim Radif As String = ""

                ' One label is matched exactly. Every other name is matched as a substring, so it
                ' also picks up rows whose names merely contain it.
                If Trim(dd.Rows(i)(0).ToString) = "کارکرد عیدی" Then
                    dt_Eydi = FishQryTable(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and name = @name and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", _
                        New SqlClient.SqlParameter("@code_estakhdam", Val(G_Frm_M_gozaresh_Hogog01a.te1.Text)), _
                        New SqlClient.SqlParameter("@sal_jari", Val(G_Frm_M_gozaresh_Hogog01a.t1.Text)), _
                        New SqlClient.SqlParameter("@mah_jari", Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1), _
                        New SqlClient.SqlParameter("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)), _
                        New SqlClient.SqlParameter("@name", Trim(dd.Rows(i)(0).ToString)))
                Else
                    dt_Eydi = FishQryTable(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=@code_estakhdam and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and name like N'%' + @name + N'%' and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", _
                        New SqlClient.SqlParameter("@code_estakhdam", Val(G_Frm_M_gozaresh_Hogog01a.te1.Text)), _
                        New SqlClient.SqlParameter("@sal_jari", Val(G_Frm_M_gozaresh_Hogog01a.t1.Text)), _
                        New SqlClient.SqlParameter("@mah_jari", Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1), _
                        New SqlClient.SqlParameter("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)), _
                        New SqlClient.SqlParameter("@name", Trim(dd.Rows(i)(0).ToString)))

                End If

                ' Each returned row is checked against four keyword substrings. The first two both
                ' set Ruz, the third sets Sa, the fourth sets Deq, and a later matching row
                ' overwrites an earlier one.
                If dt_Eydi.Rows.Count > 0 Then
                    For i1 As Integer = 0 To dt_Eydi.Rows.Count - 1
                        If InStr(dt_Eydi.Rows(i1)(0).ToString, "روز") <> 0 Then
                            Ruz = Val(dt_Eydi.Rows(i1)(1).ToString)
                        End If
                        If InStr(dt_Eydi.Rows(i1)(0).ToString, "مورد") <> 0 Then
                            Ruz = Val(dt_Eydi.Rows(i1)(1).ToString)
                        End If
                        If InStr(dt_Eydi.Rows(i1)(0).ToString, "ساعت") <> 0 Then
                            Sa = Val(dt_Eydi.Rows(i1)(1).ToString)
                        End If
                        If InStr(dt_Eydi.Rows(i1)(0).ToString, "دقیقه") <> 0 Then
                            Deq = Val(dt_Eydi.Rows(i1)(1).ToString)
                        End If
                    Next
                End If
                ' Example: Ruz 3, Sa 2, Deq 0 gives "3 _ 2 : 0". Ruz 0, Sa 1, Deq 30 gives "1 :
                ' 30". Ruz 5 with no time gives "5", and all zeros leave an empty text.
                If Ruz > 0 And (Sa > 0 Or Deq > 0) Then
                    Radif = Ruz.ToString & " _ " & Sa.ToString & " : " & Deq.ToString
                End If
                If Ruz = 0 And (Sa > 0 Or Deq > 0) Then
                    Radif = Sa.ToString & " : " & Deq.ToString
                End If
                If Ruz > 0 And (Sa = 0 And Deq = 0) Then
                    Radif = Ruz.ToString
                End If

                ' This overwrites the 0 placeholder, including the appended label row, which the
                ' grid loop may then overwrite again.
                dd.Rows(i)(2) = Radif
            Next
        End If
        ''---------------------------------------------------------------------------------------------''
        mablagh_hor = 0 : Kasr_vamha = 0 : Kasr_Karkard = 0 : Kasr_Khakesary = 0
        ' The loop starts at column 2 because columns 0 and 1 hold the code and name used
        ' elsewhere.
        For i As Integer = 2 To DataGridView1.Columns.Count - 1
            ' An empty cell is written back as 0 into the grid itself, so the visible grid changes
            ' after printing.
            If DataGridView1.Rows(row_count).Cells(i).Value = Nothing Then
                DataGridView1.Rows(row_count).Cells(i).Value = 0
            End If

            ' Only visible columns feed the lists and the two base amounts; sum_daryafti is
            ' checked outside this block, so it is read even when hidden.
            If DataGridView1.Columns(i).Visible = True Then
                ' The bime_mashmol value is kept in Kasr_Khakesary and reaches the report as
                ' MashmolBime. The maliat_mashmol value goes into Kasr_Karkard and reaches it as
                ' MashmolMaliyat.
                If Trim(DataGridView1.Columns(i).Name) = "bime_mashmol" Then
                    Kasr_Khakesary = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                End If
                If Trim(DataGridView1.Columns(i).Name) = "maliat_mashmol" Then
                    Kasr_Karkard = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                End If
                ' These four named columns go to dd2 only when non-zero, so zero amounts leave no
                ' empty lines.
                If Trim(DataGridView1.Columns(i).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(i).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(i).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(i).Name) = "sum_moavage_k" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                        dd2.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                    End If
                End If

                If Trim(DataGridView1.Columns(i).Name) = "sum_moavage" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                        dd1.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                    End If
                End If

                ' Non-zero "M"-prefixed columns normally go to dd1. With chappayankarvakarayijodaa
                ' set, two specific headers are held back into Kasr_vamha and mablagh_hor instead,
                ' and are later subtracted from the payable amount.
                If Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "M" Then
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                        If Trim(DataGridView1.Columns(i).HeaderText) <> "کارکرد موثر" Then
                            If Trim(DataGridView1.Columns(i).HeaderText) = "پایان کار" And chappayankarvakarayijodaa = True Then
                                Kasr_vamha = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                            ElseIf Trim(DataGridView1.Columns(i).HeaderText) = "فوق العاده کارایی" And chappayankarvakarayijodaa = True Then
                                mablagh_hor = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                            Else : dd1.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                            End If
                        Else
                            ' The column whose header is the fixed label writes its value into
                            ' dd's label row, not into dd1.
                            If dd.Rows.Count > 0 Then
                                For j As Integer = 0 To dd.Rows.Count - 1
                                    If Trim(dd.Rows(j).Item(0).ToString) = "کارکرد موثر" Then
                                        dd.Rows(j).Item(2) = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString)
                                    End If

                                Next
                            End If

                        End If
                    End If
                ElseIf Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(i).Name), 1, 1) = "v" Then
                    ' Non-zero columns whose names start with "o" or "v" are added to dd2 with
                    ' their header text.
                    If Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) <> 0 Then
                        dd2.Rows.Add(Trim(DataGridView1.Columns(i).HeaderText), Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString))
                    End If
                End If
            End If
            ' Example: sum_daryafti 10,000,000 with held-back amounts 500,000 and 300,000 gives
            ' 9,200,000. The subtraction uses whatever was held back so far, so the result depends
            ' on sum_daryafti coming after those "M" columns.
            If Trim(DataGridView1.Columns(i).Name) = "sum_daryafti" Then
                mablagh_pardakhty = Val(DataGridView1.Rows(row_count).Cells(i).Value.ToString) - mablagh_hor - Kasr_vamha
            End If
        Next
        '---------------------------------------------------------------------------------------------'
        Dim tedad_satr As Integer = 0
        ' The slip needs as many rows as the longest list. For example, 4 work items, 7 dd1 lines
        ' and 3 dd2 lines give 7 rows.
        If dd.Rows.Count > 0 Then
            tedad_satr = dd.Rows.Count
        End If
        If dd1.Rows.Count > tedad_satr Then
            tedad_satr = dd1.Rows.Count
        End If
        If dd2.Rows.Count > tedad_satr Then
            tedad_satr = dd2.Rows.Count
        End If
        '------------------------------------------------------------------'
        If tedad_satr > 0 Then
            For i As Integer = 0 To tedad_satr - 1
                ' Blank rows are created first so each list can fill its own column pair by index.
                ' Shorter lists leave their pair at "" and 0 in the lower rows.
                DataSet_mandeh.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0)
            Next
            If dd.Rows.Count > 0 Then
                For i As Integer = 0 To dd.Rows.Count - 1
                    ' Columns 0 and 1 take each work item's name and formatted value.
                    DataSet_mandeh.Tables("fish_hogog").Rows(i)(0) = dd.Rows(i)(0)
                    DataSet_mandeh.Tables("fish_hogog").Rows(i)(1) = dd.Rows(i)(2)
                Next
            End If
            If dd1.Rows.Count > 0 Then
                For i As Integer = 0 To dd1.Rows.Count - 1
                    ' Columns 2 and 3 take dd1's header and amount.
                    DataSet_mandeh.Tables("fish_hogog").Rows(i)(2) = dd1.Rows(i)(0)
                    DataSet_mandeh.Tables("fish_hogog").Rows(i)(3) = dd1.Rows(i)(1)
                Next
            End If
            If dd2.Rows.Count > 0 Then
                For i As Integer = 0 To dd2.Rows.Count - 1
                    ' Columns 4 and 5 take dd2's header and amount.
                    DataSet_mandeh.Tables("fish_hogog").Rows(i)(4) = dd2.Rows(i)(0)
                    DataSet_mandeh.Tables("fish_hogog").Rows(i)(5) = dd2.Rows(i)(1)
                Next
            End If

        End If
        '--------------------------------------------------------------------------'
        ADapter_fish = New SqlClient.SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", Fensaro.set_data.con)
        ADapter_fish.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        ADapter_fish.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
        ADapter_fish.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
        ADapter_fish.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
        ADapter_fish.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
        ADapter_fish.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")
        Dim dt_Ertebatat As New DataTable
        ' A failed picture lookup is ignored and the slip is still produced without it.
        Try
            ADapter_fish.Fill(DataSet_mandeh.Tables("p_etlate_persnel"))
        Catch

        End Try


        If DataSet_mandeh.Tables("fish_hogog").Rows.Count > 0 Then
            For w As Integer = 0 To DataSet_mandeh.Tables("fish_hogog").Rows.Count - 1
                ' Column 6 of every slip row gets the person's code, the same value the picture
                ' row carries in code_p.
                DataSet_mandeh.Tables("fish_hogog").Rows(w).Item(6) = Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)
            Next
        End If

        ''--------------------------------------------------------------'
        RptFish.SetDataSource(DataSet_mandeh)

        ''-----------------------------------------------------'
        RptFish.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' The month number is turned into a month name by set_name_mah.
        RptFish.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
        ' Daemi forces a fixed employment text; otherwise te2's text is shown.
        If Daemi = True Then
            RptFish.SetParameterValue("estakhdam", "کارکنان دائمی")
        Else
            RptFish.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        End If


        ' When NoeMali is 3, the heading is a fixed prefix plus TDeh's text; otherwise it is
        ' name_shercat.
        If set_narmafzar.NoeMali = 3 Then
            RptFish.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            RptFish.SetParameterValue("shercat", Trim(name_shercat))
        End If

        ' Checking CheckBx2 prints the slip with an empty date; otherwise the date comes from
        ' dRemoteDate through tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            RptFish.SetParameterValue("tarikh", "")
        Else
            RptFish.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        RptFish.SetParameterValue("mablag_pardakhty", mablagh_pardakhty)

        ' Takes the account number with the latest tarikh_ejra on or before the first day of the
        ' selected month. The month in @tarikh is zero-padded, so month 3 ends in "/03/01", and it
        ' is compared with tarikh_ejra directly.
        Dim dt1 As DataTable = FishQryTable(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'  and   tarikh_ejra<=@tarikh  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where  NoeHesab=N'حساب شخص'  and   tarikh_ejra<=@tarikh and code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  )and code_p=@code_p", _
            New SqlClient.SqlParameter("@tarikh", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)).ToString("00") & "/01"), _
            New SqlClient.SqlParameter("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)))
        ' With no matching account row, shomare_hesab stays empty and the text lines still print.
        Dim shomare_hesab As String = ""
        If dt1.Rows.Count > 0 Then
            shomare_hesab = Trim(dt1.Rows(0)(0).ToString)
        End If
        Dim ArayabMablag_Pardakhty_ba_horof As String = ""
        ' Any failure converting the amount to words leaves the words text empty rather than
        ' stopping the slip.
        Try
            ArayabMablag_Pardakhty_ba_horof = tabdel_harf(mablagh_pardakhty.ToString)
        Catch ex As Exception

        End Try

        RptFish.SetParameterValue("MashmolBime", Kasr_Khakesary)
        RptFish.SetParameterValue("MashmolMaliyat", Kasr_Karkard)
        '--------------------------------------------------------------------------------------------'
        '--------------------------------------------------------------------------------------------'
        Dim dtMashmol As New DataTable
        ' The balance is looked up only when some shercat row has NomayeshMandeDarphish set to
        ' '1'. It takes the person's seven account codes from p_ep_hasab and sums mab_bas minus
        ' mab_bad over matching sanad2 rows; any error leaves 0.
        Dim MablaghMandeBedehkar As Double = 0
        Try
            dtMashmol = objDbfunctions.FunQry_sys("select NomayeshMandeDarphish from  shercat where NomayeshMandeDarphish='1' ", DataType.DataTable)
            If dtMashmol.Rows.Count > 0 Then
                dtMashmol = FishQryTable("select code_ghp,code_khp,code_mhp,code_thp,code_t2hp,code_V1hp,code_V2hp from  p_ep_hasab where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", _
                    New SqlClient.SqlParameter("@code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString)))
                If dtMashmol.Rows.Count > 0 Then
                    ' The seven codes are mapped by position, with the last two read columns
                    ' feeding code_goroh and code_zirgoroh.
                    dtMashmol = FishQryTable("select sum(mab_bas-mab_bad) from sanad2  where code_g=@code_g    and code_k=@code_k    and code_m=@code_m    and code_t=@code_t    and code_t2=@code_t2    and code_goroh=@code_goroh    and code_zirgoroh=@code_zirgoroh    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", _
                        New SqlClient.SqlParameter("@code_g", Trim(dtMashmol.Rows(0)(0).ToString)), _
                        New SqlClient.SqlParameter("@code_k", Trim(dtMashmol.Rows(0)(1).ToString)), _
                        New SqlClient.SqlParameter("@code_m", Trim(dtMashmol.Rows(0)(2).ToString)), _
                        New SqlClient.SqlParameter("@code_t", Trim(dtMashmol.Rows(0)(3).ToString)), _
                        New SqlClient.SqlParameter("@code_t2", Trim(dtMashmol.Rows(0)(4).ToString)), _
                        New SqlClient.SqlParameter("@code_goroh", Trim(dtMashmol.Rows(0)(5).ToString)), _
                        New SqlClient.SqlParameter("@code_zirgoroh", Trim(dtMashmol.Rows(0)(6).ToString)))

                    If dtMashmol.Rows.Count > 0 Then
                        ' SUM over no rows yields a NULL, which becomes an empty text here, and
                        ' Val turns that into 0.
                        MablaghMandeBedehkar = Val(dtMashmol.Rows(0)(0).ToString)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
        RptFish.SetParameterValue("mabmande", MablaghMandeBedehkar)
        RptFish.SetParameterValue("mablag_pardakhty_ba_horof", ArayabMablag_Pardakhty_ba_horof)
        ' For one exact company name, the description shows only the account number. Every other
        ' name gets a full sentence with the amount in words, the month name, the year and the
        ' account number.
        If Fensaro.set_data.name_shercat = "شهرداری قصابه" Then
            RptFish.SetParameterValue("sharh", " شماره حساب " & shomare_hesab & " ")
        Else
            RptFish.SetParameterValue("sharh", "مبلغ " & ArayabMablag_Pardakhty_ba_horof & " حقوق مزایای ماه " & set_name_mah(Val((G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)).ToString) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shomare_hesab & " واریز شد")
        End If
        RptFish.SetParameterValue("code_p", Trim(DataGridView1.Rows(row_count).Cells(0).Value.ToString))
        RptFish.SetParameterValue("name_p", Trim(DataGridView1.Rows(row_count).Cells(1).Value.ToString))
        ' CheckBx1 picks the NoeNarafzar value "3" instead of "1".
        If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
            RptFish.SetParameterValue("NoeNarafzar", "3")
        Else
            RptFish.SetParameterValue("NoeNarafzar", "1")
        End If
        ' Only when C2's selected index is 2 does the slip use the alternative title.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            RptFish.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
        Else
            RptFish.SetParameterValue("Noe", "فیش حقوق ماه")
        End If

        Try
            ' "taki" opens the report in a modal viewer. Any other value sends one uncollated
            ' copy, pages 1 to 1000, to the printer. Errors in either case are shown to the user.
            If noe = "taki" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = RptFish
                Form_gozaresh.ShowDialog()
            Else
                RptFish.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Close and Dispose run in every case: after the modal viewer returns, after printing
            ' is sent, or after an error message.
            RptFish.Close()
            RptFish.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs a parameterised select on the shared connection and returns the rows. The caller passes
    ''' its own parameters, and the five shared codes are appended here, so callers must not pass
    ''' those five themselves.
    ''' </summary>
    Private Function FishQryTable(ByVal sql As String, ByVal ParamArray prms() As SqlClient.SqlParameter) As DataTable
        Dim da As New SqlClient.SqlDataAdapter(sql, Fensaro.set_data.con)
        da.SelectCommand.Parameters.AddRange(prms)
        da.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
        da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
        da.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
        da.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
        da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")
        Dim dt As New DataTable
        ' Fill opens the connection if it is closed and closes it again afterwards, so callers
        ' need not manage it.
        da.Fill(dt)
        Return dt
    End Function

End Class
