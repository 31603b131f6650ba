' Turns the rows and columns of DataGridView1 into a Crystal report of type rep_mohasebe_hogogB
' and shows it modally in Form_gozaresh. print2 reads the year, month and code_estekhdam from the
' controls of G_Frm_M_gozaresh_Hogog01a and loads the monthly karkard items to build the first
' block of row labels. It then walks every grid row after row 0, folding each visible column into
' newline-joined text blocks chosen by the first letter of the column name. Every row except the
' last becomes a row of the typed DataSet1 table hogog, and the last row's blocks become the jam_
' report parameters.
Imports System.Data.SqlClient
Imports Miritor.modPublic

Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

#Region "chap"
    ''' <summary>
    ''' Builds and displays the report. When set_narmafzar.NoeMali is 3, the work is handed entirely
    ''' to printDeh and nothing below runs. The grid is read with code_p in column 0, the name in
    ''' column 1 and value columns from index 2 on, and its last row is treated as the source of the
    ''' jam_ parameters rather than as a person.
    ''' </summary>
    Private Sub print2()
        If set_narmafzar.NoeMali = 3 Then
            Call printDeh()
            Exit Sub
        End If

        ' Header-label blocks shared by all rows: each holds the HeaderText of the columns sent to
        ' that group, one per line, collected only while processing grid row 1, so the labels
        ' appear once while values accumulate per person.
        Dim mazaya1 As String = ""
        Dim mazaya2 As String = ""
        Dim mazaya3 As String = ""
        Dim kosorat1 As String = ""
        Dim kosorat2 As String = ""
        Dim kosorat3 As String = ""
        Dim taahodat1 As String = ""
        Dim taahodat2 As String = ""

        ' Flags set in the second column pass when the matching visible column is met; of the
        ' three, only P_bimebazneshastegi reaches the report, as the bimebazneshategi parameter.
        Dim P_ch_gamli As Boolean = False
        Dim P_bimebazneshastegi As Boolean = False
        Dim P_ma As Boolean = False

        ' Round-robin counters for the three mazaya groups, the three kosorat groups and the two
        ' taahodat groups. They are reset to 1 at the start of each grid row, so every row sends
        ' its columns to the same groups as row 1 and values stay aligned under the headers.
        Dim tedadmazaya As Integer = 1
        Dim MonfaasC As Integer = 1
        Dim TedadKosorat As Integer = 1

        ' Newline-joined karkard labels for the karkard parameter; its lines match, one for one,
        ' the lines each row writes into sum_az_iydi.
        Dim num0 As String = ""

        ' Typed dataset that receives the p_etlate_persnel rows and the detail rows of table
        ' hogog, and is later bound as the report's data source.
        Dim hogog As New DataSet1

        ' One row per karkard item to show: the name column holds the label that is later looked
        ' up for each person, and noe is copied from the stored procedure result.
        Dim dtemp0 As New DataTable
        dtemp0.Columns.Add("name")
        dtemp0.Columns.Add("noe")

        If DataGridView1.Rows.Count > 0 Then
            Dim dt5 As New DataTable
            ' The stored procedure is called with the year text and the 1-based month
            ' (SelectedIndex 0 becomes month 1); its rows are then narrowed client-side through
            ' the DefaultView filter.
            Dim da5 As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            da5.SelectCommand.CommandType = CommandType.StoredProcedure
            da5.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            da5.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            da5.Fill(dt5)
            With dt5.DefaultView
                ' Keeps items of the chosen employment code for the current code_a, code_sh,
                ' code_b, code_da and code_dy, dropping the 'کارکرد عادی' item and any item with
                ' olaviat 10. Val turns the te1 text into a number, so non-numeric text filters on
                ' 0.
                .RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            End With
            If dt5.DefaultView.Count > 0 Then
                ' Column 9 of the procedure result supplies the label and column 13 the noe value.
                ' Both are added in the same order to num0 and dtemp0, which later lets each
                ' person's figures line up beneath these labels.
                For i As Integer = 0 To dt5.DefaultView.Count - 1
                    If num0 = "" Then
                        num0 = Trim(dt5.DefaultView(i).Item(9).ToString)
                    Else
                        num0 = num0 + vbCrLf + Trim(dt5.DefaultView(i).Item(9).ToString)
                    End If
                    dtemp0.Rows.Add(Trim(dt5.DefaultView(i).Item(9).ToString), Trim(dt5.DefaultView(i).Item(13).ToString))
                Next
            End If

        End If
        ' The 'کارکرد موثر' label is always the last line of num0. Its value is not looked up in
        ' the database but taken from the grid column whose HeaderText equals this same literal.
        If num0 = "" Then
            num0 = "کارکرد موثر"
        Else
            num0 = num0 + vbCrLf + "کارکرد موثر"
        End If

        ' rep_set.seting is applied to the fresh report before any data source or parameter is
        ' set.
        Dim rep As New rep_mohasebe_hogogB
        Call rep_set.seting(rep)

        ' These receive the blocks built for the grid's last row. They go to the jam_ parameters
        ' instead of into the hogog table, and num feeds jam_kol.
        Dim m1 As String = ""
        Dim m2 As String = ""
        Dim m3 As String = ""
        Dim k1 As String = ""
        Dim k2 As String = ""
        Dim k3 As String = ""
        Dim K4 As String = ""
        Dim K5 As String = ""
        Dim num As String = ""

        ' Loop index for the per-person time rows; it is declared outside the row loop, but each
        ' For that uses it starts it again from 0.
        Dim j As Integer

        ' The loop needs at least one row after row 0 and at least one value column beyond code
        ' and name; otherwise no detail rows or jam_ values are produced. Row 0 of the grid is
        ' never read as a person.
        If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then
            For r As Integer = 1 To DataGridView1.Rows.Count - 1

                ' Per-person blocks, recreated for every row so that nothing carries over from one
                ' person to the next.
                Dim codep As String = ""
                Dim namep As String = ""
                Dim sum_az_iydi As String = ""
                Dim jam_mazaya1 As String = ""
                Dim jam_mazaya2 As String = ""
                Dim jam_mazaya3 As String = ""
                Dim jam_kosorat1 As String = ""
                Dim jam_kosorat2 As String = ""
                Dim jam_kosorat3 As String = ""
                Dim jam_kosorat4 As String = ""
                Dim jam_kosorat5 As String = ""
                Dim sum_ch_gamli As String = ""

                codep = Trim(DataGridView1.Rows(r).Cells(0).Value.ToString)

                ' Fetches this person's picture row into the dataset's p_etlate_persnel table,
                ' which keeps growing across the loop. A failure to fill is caught and ignored,
                ' and the row is still processed.
                Dim daP As New SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", Fensaro.set_data.con)
                daP.SelectCommand.Parameters.AddWithValue("@code_p", codep)
                daP.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                daP.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                daP.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                daP.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                daP.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                Dim dtP As New DataTable
                Try
                    daP.Fill(hogog.Tables("p_etlate_persnel"))
                Catch ex As Exception

                End Try

                namep = Trim(DataGridView1.Rows(r).Cells(1).Value.ToString)

                tedadmazaya = 1
                MonfaasC = 1
                TedadKosorat = 1

                '----------------------------------------------------------------------ezafkari

                If dtemp0.Rows.Count > 0 Then

                    ' For every karkard label exactly one text line is produced for this person.
                    ' This gives sum_az_iydi as many lines as dtemp0 has rows before the 'کارکرد
                    ' موثر' value is appended.
                    Dim dtemp_iydi As New DataTable
                    For i As Integer = 0 To dtemp0.Rows.Count - 1
                        Dim ed_time_i As Integer = 0
                        Dim ed_time_s As Integer = 0
                        Dim ed_time_d As Integer = 0
                        Dim line2 As String = "0"
                        ' The 'کارکرد عیدی' label is matched exactly; every other label is matched
                        ' with LIKE '%label%', so items whose names contain the label are also
                        ' picked up. Both queries keep only rows whose noe contains k, double any
                        ' apostrophes in code_p and the label, and use the 1-based month.
                        If Trim(dtemp0.Rows(i).Item(0).ToString) = "کارکرد عیدی" Then
                            dtemp_iydi = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(r).Cells(0).Value.ToString), "'", "''") & "' and name = '" & Replace(Trim(dtemp0.Rows(i).Item(0).ToString), "'", "''") & "' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                        Else
                            dtemp_iydi = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(r).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dtemp0.Rows(i).Item(0).ToString), "'", "''") & "%' and noe like N'%k%'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                        End If
                        If dtemp_iydi.Rows.Count > 0 Then
                            ' Each returned item is classified by a unit word in its name: 'روز'
                            ' or 'مورد' go to ed_time_d, 'ساعت' to ed_time_s and 'دقیقه' to
                            ' ed_time_i. If several items share a unit, the last one read wins,
                            ' because each assignment overwrites.
                            For j = 0 To dtemp_iydi.Rows.Count - 1
                                If InStr(dtemp_iydi.Rows(j).Item(0).ToString, "روز") Then
                                    ed_time_d = Val(dtemp_iydi.Rows(j).Item(1).ToString)
                                End If
                                If InStr(dtemp_iydi.Rows(j).Item(0).ToString, "مورد") Then
                                    ed_time_d = Val(dtemp_iydi.Rows(j).Item(1).ToString)
                                End If
                                If InStr(dtemp_iydi.Rows(j).Item(0).ToString, "ساعت") Then
                                    ed_time_s = Val(dtemp_iydi.Rows(j).Item(1).ToString)
                                End If
                                If InStr(dtemp_iydi.Rows(j).Item(0).ToString, "دقیقه") Then
                                    ed_time_i = Val(dtemp_iydi.Rows(j).Item(1).ToString)
                                End If

                            Next
                        End If
                        ' Formats the line from the three parts. d=2, s=3, i=15 gives '2 _ 3 :
                        ' 15'; d=0, s=3, i=15 gives '3 : 15'; d=2 with s and i both 0 gives '2';
                        ' all zero leaves '0'.
                        If ed_time_d > 0 And (ed_time_s > 0 Or ed_time_i > 0) Then
                            line2 = ed_time_d.ToString & " _ " & ed_time_s.ToString & " : " & ed_time_i.ToString
                        End If
                        If ed_time_d = 0 And (ed_time_s > 0 Or ed_time_i > 0) Then
                            line2 = ed_time_s.ToString & " : " & ed_time_i.ToString
                        End If
                        If ed_time_d > 0 And (ed_time_s = 0 And ed_time_i = 0) Then
                            line2 = ed_time_d.ToString

                        End If

                        If sum_az_iydi = "" Then
                            sum_az_iydi = line2
                        Else
                            sum_az_iydi = sum_az_iydi + vbCrLf + line2
                        End If

                    Next
                Else
                    ' With no karkard labels an empty line is added. Since sum_az_iydi is still
                    ' empty here, it stays empty, and the 'کارکرد موثر' value later becomes its
                    ' first line, matching num0, which then holds only that label.
                    Dim line2 As String = ""
                    If sum_az_iydi = "" Then
                        sum_az_iydi = line2
                    Else
                        sum_az_iydi = sum_az_iydi + vbCrLf + line2
                    End If
                End If
                ' First pass over value columns: each cell is formatted with thousands separators
                ' and, if its column is visible, routed to a group by the first letter of the
                ' column name.
                For k As Integer = 2 To DataGridView1.Columns.Count - 1
                    Dim vval As String = ""
                    Try

                        ' Commas are stripped before CDec, so a cell already showing '1,250,000'
                        ' parses to 1250000 and is formatted back to '1,250,000'. A missing value
                        ' or non-numeric text raises and becomes '0'.
                        vval = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(r).Cells(k).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        vval = "0"
                    End Try

                    ' The '#' format writes nothing for zero, so the empty result is turned into
                    ' '0'. Val reads only up to the first comma, which is still non-zero for any
                    ' formatted non-zero amount.
                    If Val(vval) = 0 Then
                        vval = "0"
                    End If
                    If DataGridView1.Columns(k).Visible = True Then

                        ' Select Case takes the first matching Case, so names starting with 's'
                        ' always enter the first branch; the 's' listed in the second Case is
                        ' reached only through the GoTo below.
                        Select Case Mid(Trim(DataGridView1.Columns(k).Name), 1, 1)
                            Case "M", "s"
                                ' Within this branch, only names starting with 'M' and the column
                                ' sum_moavage count as mazaya; any other 's' column jumps to the
                                ' kosorat test instead.
                                If Mid(Trim(DataGridView1.Columns(k).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(k).Name) = "sum_moavage" Then

                                    ' Mazaya columns rotate across three groups: with visible
                                    ' columns A, B, C, D in that order, A and D go to group 1, B
                                    ' to group 2 and C to group 3. A column whose HeaderText is
                                    ' 'کارکرد موثر' stays out of the rotation, and its value is
                                    ' appended after the karkard lines already in sum_az_iydi.
                                    If Trim(DataGridView1.Columns(k).HeaderText) <> "کارکرد موثر" Then
                                        If tedadmazaya = 1 Then
                                            If r = 1 Then
                                                If mazaya1 = "" Then
                                                    mazaya1 = Trim(DataGridView1.Columns(k).HeaderText)
                                                Else
                                                    mazaya1 = mazaya1 + vbCrLf + Trim(DataGridView1.Columns(k).HeaderText)
                                                End If
                                            End If
                                            If jam_mazaya1 = "" Then
                                                jam_mazaya1 = vval
                                            Else
                                                jam_mazaya1 = jam_mazaya1 + vbCrLf + vval
                                            End If

                                            tedadmazaya = 2
                                        ElseIf tedadmazaya = 2 Then
                                            If r = 1 Then
                                                If mazaya2 = "" Then
                                                    mazaya2 = Trim(DataGridView1.Columns(k).HeaderText)
                                                Else
                                                    mazaya2 = mazaya2 + vbCrLf + Trim(DataGridView1.Columns(k).HeaderText)
                                                End If
                                            End If

                                            If jam_mazaya2 = "" Then
                                                jam_mazaya2 = vval
                                            Else
                                                jam_mazaya2 = jam_mazaya2 + vbCrLf + vval
                                            End If

                                            tedadmazaya = 3
                                        ElseIf tedadmazaya = 3 Then
                                            If r = 1 Then
                                                If mazaya3 = "" Then
                                                    mazaya3 = Trim(DataGridView1.Columns(k).HeaderText)
                                                Else
                                                    mazaya3 = mazaya3 + vbCrLf + Trim(DataGridView1.Columns(k).HeaderText)
                                                End If
                                            End If

                                            If jam_mazaya3 = "" Then
                                                jam_mazaya3 = vval
                                            Else
                                                jam_mazaya3 = jam_mazaya3 + vbCrLf + vval
                                            End If

                                            tedadmazaya = 1
                                        End If
                                    Else
                                        If sum_az_iydi = "" Then
                                            sum_az_iydi = vval
                                        Else
                                            sum_az_iydi = sum_az_iydi + vbCrLf + vval
                                        End If
                                    End If

                                Else
                                    GoTo kosorat
                                End If
                            Case "o", "v", "m", "s"
kosorat:
                                ' Kosorat are names starting with 'o' or 'v' plus the four listed
                                ' names; other 'm' or 's' columns reaching this test are placed in
                                ' no kosorat group. The same three-way rotation used for mazaya
                                ' applies here through MonfaasC.
                                If Mid(Trim(DataGridView1.Columns(k).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(k).Name), 1, 1) = "v" Or Trim(DataGridView1.Columns(k).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(k).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(k).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(k).Name) = "sum_moavage_k" Then
                                    If MonfaasC = 1 Then
                                        If r = 1 Then
                                            If kosorat1 = "" Then
                                                kosorat1 = Trim(DataGridView1.Columns(k).HeaderText)
                                            Else
                                                kosorat1 = kosorat1 + vbCrLf + Trim(DataGridView1.Columns(k).HeaderText)
                                            End If
                                        End If
                                        If jam_kosorat1 = "" Then
                                            jam_kosorat1 = vval
                                        Else
                                            jam_kosorat1 = jam_kosorat1 + vbCrLf + vval
                                        End If

                                        MonfaasC = 2
                                    ElseIf MonfaasC = 2 Then
                                        If r = 1 Then
                                            If kosorat2 = "" Then
                                                kosorat2 = Trim(DataGridView1.Columns(k).HeaderText)
                                            Else
                                                kosorat2 = kosorat2 + vbCrLf + Trim(DataGridView1.Columns(k).HeaderText)
                                            End If
                                        End If

                                        If jam_kosorat2 = "" Then
                                            jam_kosorat2 = vval
                                        Else
                                            jam_kosorat2 = jam_kosorat2 + vbCrLf + vval
                                        End If

                                        MonfaasC = 3
                                    ElseIf MonfaasC = 3 Then
                                        If r = 1 Then
                                            If kosorat3 = "" Then
                                                kosorat3 = Trim(DataGridView1.Columns(k).HeaderText)
                                            Else
                                                kosorat3 = kosorat3 + vbCrLf + Trim(DataGridView1.Columns(k).HeaderText)
                                            End If
                                        End If

                                        If jam_kosorat3 = "" Then
                                            jam_kosorat3 = vval
                                        Else
                                            jam_kosorat3 = jam_kosorat3 + vbCrLf + vval
                                        End If

                                        MonfaasC = 1
                                    End If
                                End If
                            ' Columns starting with 't' alternate between two groups through
                            ' TedadKosorat, feeding taahodat1 with jam_kosorat4 and taahodat2 with
                            ' jam_kosorat5.
                            Case "t"
                                If TedadKosorat = 1 Then
                                    If r = 1 Then
                                        If taahodat1 = "" Then
                                            taahodat1 = Trim(DataGridView1.Columns(k).HeaderText)
                                        Else
                                            taahodat1 = taahodat1 + vbCrLf + Trim(DataGridView1.Columns(k).HeaderText)
                                        End If
                                    End If
                                    If jam_kosorat4 = "" Then
                                        jam_kosorat4 = vval
                                    Else
                                        jam_kosorat4 = jam_kosorat4 + vbCrLf + vval
                                    End If

                                    TedadKosorat = 2
                                ElseIf TedadKosorat = 2 Then
                                    If r = 1 Then
                                        If taahodat2 = "" Then
                                            taahodat2 = Trim(DataGridView1.Columns(k).HeaderText)
                                        Else
                                            taahodat2 = taahodat2 + vbCrLf + Trim(DataGridView1.Columns(k).HeaderText)
                                        End If
                                    End If

                                    If jam_kosorat5 = "" Then
                                        jam_kosorat5 = vval
                                    Else
                                        jam_kosorat5 = jam_kosorat5 + vbCrLf + vval
                                    End If

                                    TedadKosorat = 1
                                End If
                        End Select
                    End If

                    ' This check sits outside the Visible test, so the four total columns add
                    ' their values to sum_ch_gamli even when hidden, in the grid's column order.
                    If Trim(DataGridView1.Columns(k).Name) = "sum_mazaya" Or Trim(DataGridView1.Columns(k).Name) = "sum_kosorat" Or Trim(DataGridView1.Columns(k).Name) = "sum_tahodatt" Or Trim(DataGridView1.Columns(k).Name) = "sum_daryafti" Then
                        If sum_ch_gamli = "" Then
                            sum_ch_gamli = vval
                        Else
                            sum_ch_gamli = sum_ch_gamli + vbCrLf + vval

                        End If
                    End If
                Next

                ' Second pass: visible bime_mashmol, maliat_mashmol and bime_mashmol_baznashastagi
                ' values are appended after every total from the first pass, whatever their column
                ' position.
                For k As Integer = 2 To DataGridView1.Columns.Count - 1
                    Dim vval As String = ""
                    Try
                        vval = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(r).Cells(k).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        vval = "0"
                    End Try

                    If Val(vval) = 0 Then
                        vval = "0"
                    End If
                    If DataGridView1.Columns(k).Visible = True Then

                        If Trim(DataGridView1.Columns(k).Name) = "bime_mashmol" Then
                            If sum_ch_gamli = "" Then
                                sum_ch_gamli = vval
                            Else
                                sum_ch_gamli = sum_ch_gamli + vbCrLf + vval
                            End If
                            P_ch_gamli = True
                        End If

                        If Trim(DataGridView1.Columns(k).Name) = "maliat_mashmol" Then

                            If sum_ch_gamli = "" Then
                                sum_ch_gamli = vval
                            Else
                                sum_ch_gamli = sum_ch_gamli + vbCrLf + vval
                            End If
                            P_ma = True
                        End If

                        If Trim(DataGridView1.Columns(k).Name) = "bime_mashmol_baznashastagi" Then
                            If sum_ch_gamli = "" Then
                                sum_ch_gamli = vval
                            Else
                                sum_ch_gamli = sum_ch_gamli + vbCrLf + vval
                            End If
                            P_bimebazneshastegi = True
                        End If
                    End If

                Next

                ' Every row but the last goes to the hogog table, with r as its final field;
                ' values are matched to the table's columns by position. With exactly two grid
                ' rows, row 1 is the last row, so the table stays empty.
                If r <> DataGridView1.Rows.Count - 1 Then
                    hogog.Tables("hogog").Rows.Add(codep, namep, sum_az_iydi, _
                        jam_mazaya1, jam_mazaya2, jam_mazaya3, _
                        jam_kosorat1, jam_kosorat2, jam_kosorat3, jam_kosorat4, jam_kosorat5, sum_ch_gamli, r)
                Else
                    m1 = jam_mazaya1
                    m2 = jam_mazaya2
                    m3 = jam_mazaya3
                    k1 = jam_kosorat1
                    k2 = jam_kosorat2
                    k3 = jam_kosorat3
                    K4 = jam_kosorat4
                    K5 = jam_kosorat5
                    num = sum_ch_gamli
                End If

            Next
        End If

        If P_ch_gamli = True Then
        End If
        If P_bimebazneshastegi = True Then
        End If
        If P_ma = True Then
        End If

        rep.SetDataSource(hogog)

        Dim samat1 As String = ""
        Dim samat2 As String = ""
        Dim samat3 As String = ""
        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""
        Dim str As String
        Dim dt As New DataTable
        ' The signatory lookups below compare str, which ends up holding date_roze, as text
        ' against each row's date_as and date_ta.
        str = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) + "/" + DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString + "/01"
        str = date_roze

        ' There are three lookups, one per amzakonade value, and each takes the semat and name of
        ' the first matching row. When no row covers the date, the pair stays empty and the report
        ' receives empty strings.
        dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & str & "' and date_ta>='" & str & "' and amzakonade=N'اول'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat1 = Trim(dt.Rows(0).Item(0).ToString)
            name1 = Trim(dt.Rows(0).Item(1).ToString)
        End If
        dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & str & "' and date_ta>='" & str & "' and amzakonade=N'دوم'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat2 = Trim(dt.Rows(0).Item(0).ToString)
            name2 = Trim(dt.Rows(0).Item(1).ToString)
        End If
        dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & str & "' and date_ta>='" & str & "' and amzakonade=N'سوم'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat3 = Trim(dt.Rows(0).Item(0).ToString)
            name3 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        rep.SetParameterValue("samat1", samat1)
        rep.SetParameterValue("name1", name1)
        rep.SetParameterValue("samat2", samat2)
        rep.SetParameterValue("name2", name2)
        rep.SetParameterValue("samat3", samat3)
        rep.SetParameterValue("name3", name3)
        rep.SetParameterValue("bimebazneshategi", P_bimebazneshastegi)
        rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' mah is the month name for the 1-based month, while sal is passed as the raw year text.
        rep.SetParameterValue("mah", Trim(DateFunction.set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
        rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        If set_narmafzar.NoeMali = 3 Then
            rep.SetParameterValue("shercat", "دهیاری " + Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rep.SetParameterValue("shercat", Trim(name_shercat))
        End If
        ' With CheckBx2 checked the print date is left blank; otherwise dRemoteDate is converted
        ' by MiladiToShamsi.tabdil.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep.SetParameterValue("tarikh", "")
        Else
            rep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        ' karkard carries the label lines built from the stored procedure, which match the
        ' sum_az_iydi lines stored in each hogog row.
        rep.SetParameterValue("karkard", num0)
        rep.SetParameterValue("mazaya1", mazaya1)
        rep.SetParameterValue("mazaya2", mazaya2)
        rep.SetParameterValue("mazaya3", mazaya3)
        rep.SetParameterValue("kosorat1", kosorat1)
        rep.SetParameterValue("kosorat2", kosorat2)
        rep.SetParameterValue("kosorat3", kosorat3)
        rep.SetParameterValue("taahodat1", taahodat1)
        rep.SetParameterValue("taahodat2", taahodat2)
        ' The jam_ parameters come from the grid's last row; if the row loop never ran, they are
        ' empty strings.
        rep.SetParameterValue("jam_mazaya1", m1)
        rep.SetParameterValue("jam_mazaya2", m2)
        rep.SetParameterValue("jam_mazaya3", m3)
        rep.SetParameterValue("jam_kosorat1", k1)
        rep.SetParameterValue("jam_kosorat2", k2)
        rep.SetParameterValue("jam_kosorat3", k3)
        rep.SetParameterValue("jam_taahodat1", K4)
        rep.SetParameterValue("jam_taahodat2", K5)
        rep.SetParameterValue("jam_kol", num)
        ' C2 index 2 selects the alternate title text; every other index uses the default title.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then

            rep.SetParameterValue("Noe", "لیست معوقه حقوق و مزایا ماه")
        Else
            rep.SetParameterValue("Noe", "لیست حقوق و مزایا ماه")
        End If

        ' ShowDialog blocks until the viewer form is closed, so print2 returns only after the
        ' report has been dismissed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep

        Form_gozaresh.ShowDialog()

    End Sub

#End Region
End Class
