' Builds and shows a monthly payroll list report (rep_mohasebe_hogog) from the rows and columns
' already loaded into DataGridView1, with extra lookups in the database. On a toolbar click, the
' extra karkard types for the chosen employment code, year and month are read first and become the
' karkard header. Each grid row from index 1 on is then split into up to three mazaya, three
' kosorat and two taahodat text columns, chosen by the first letter of each grid column's name.
' Those rows go into DataSet1's "hogog" table, and the last grid row is kept as the totals.
' Signers are read from amzakonadegan, and every header, total and title is passed to the report
' as a parameter before it opens modally in Form_gozaresh. Year, month, codes, check box and title
' choice all come from controls on G_Frm_M_gozaresh_Hogog01a, and the organisation filters come
' from set_data.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Does all the work in one pass: it gathers karkard types, walks the grid rows and columns,
    ''' fills the dataset, and then sets the report parameters. The report's header parameters
    ''' (mazaya1, kosorat1 and so on) are built from row 1 only, while every row contributes values
    ''' in the same column order, so the header lines and value lines match only while every row has
    ''' the same column set.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Dim tarikh As String
        ' Report header texts shared by all rows; each holds column header texts joined with CRLF,
        ' one line per grid column sent to that group.
        Dim mazaya1 As String = "", mazaya2 As String = "", mazaya3 As String = ""
        Dim kosorat1 As String = "", kosorat2 As String = "", kosorat3 As String = ""
        Dim taahodat1 As String = "", taahodat2 As String = ""
        ' Per-karkard-type amounts parsed from p_Ev_Etelaate_Mahane rows; they are reset before
        ' each type so no value carries over between types or persons.
        Dim tatil, marhaleI, sayer_vaghaye As Integer
        Dim ejbari As String
        Dim karkard As String = "" 'چون ممکن است دو یا چند جور کارکرد با عنوان عادی داشته باشیم
        Dim ds As DataSet1 = New DataSet1
        ' Holds one (name, noe) pair per extra karkard type, taken from columns 9 and 13 of the
        ' stored-procedure result; every person's jam_moavagh gets one line per pair in this
        ' order.
        Dim data_karkard_5_6 As DataTable = New DataTable

        data_karkard_5_6.Columns.Add("name")
        data_karkard_5_6.Columns.Add("noe")

        ' Round-robin positions that pick which group bucket the next matching column goes to;
        ' they start at 1 and are reset for each grid row.
        Dim num_mazaya, num_kosorat, num_taahodat As Integer
        num_mazaya = 1
        num_kosorat = 1
        num_taahodat = 1

        If DataGridView1.Rows.Count > 0 Then
            Dim d3 As DataTable = New DataTable
            Dim da3 As SqlDataAdapter = New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            da3.SelectCommand.CommandType = CommandType.StoredProcedure
            da3.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ' The month sent is the combo index plus one, so index 0 becomes month 1; the same +1
            ' is used in every later month filter.
            da3.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            da3.Fill(d3)

            With d3.DefaultView
                ' Keeps only the types for this employment code and organisation codes, and drops
                ' the literal ordinary-karkard name and olaviat '10'. Val on te1 gives 0 for
                ' non-numeric text, so such text filters on code 0.
                .RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10' " & _
              " and code_a='" & set_data.code_a & "' " & _
             " and code_sh='" & set_data.code_sh & "'" & _
            " and code_b='" & set_data.code_b & "'" & _
            " and code_da='" & set_data.code_da & "'" & _
             " and code_dy='" & set_data.code_dy & "' " & _
             " "
                If d3.DefaultView.Count > 0 Then

                    For i = 0 To d3.DefaultView.Count - 1
                        If karkard = "" Then
                            ' The first name starts karkard and each later one is added after a
                            ' CRLF, giving one header line per type.
                            karkard = Trim(d3.DefaultView(i)(9).ToString)
                        Else
                            karkard = karkard & vbCrLf & Trim(d3.DefaultView(i)(9).ToString)
                        End If
                        data_karkard_5_6.Rows.Add(Trim(d3.DefaultView(i)(9).ToString), Trim(d3.DefaultView(i)(13).ToString))
                    Next
                End If
            End With
        End If
        ' The effective-karkard line always comes last in the header, for example types A and B
        ' give "A", "B", then the literal on three lines; its value per person comes from the grid
        ' column with that header text.
        If karkard = "" Then
            karkard = "کارکرد موثر"

        Else
            karkard = karkard & vbCrLf & "کارکرد موثر"
        End If
        Dim rep_hogog As New rep_mohasebe_hogog
        ' The report object is passed to seting before any data source or parameter is set on it.
        seting(rep_hogog)
        ' Totals texts; they are filled only from the last grid row, which is read as the totals
        ' row and not added to "hogog".
        Dim sum_mazaya1 As String = ""
        Dim sum_mazaya2 As String = ""
        Dim sum_mazaya3 As String = ""
        Dim sum_kosorat1_ij As String = ""
        Dim sum_kosorat2_ij As String = ""
        Dim sum_kosorat3_ij As String = ""
        Dim sum_kosorat1 As String = ""
        Dim sum_kosorat2 As String = ""
        Dim jam_kol_sanavat As String = ""
        ' Needs at least two rows (one data row plus the totals row) and more than two columns,
        ' because columns 0 and 1 are read as code_p and name and values start at column 2.
        If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then
            ' Starts at row 1, so row 0 never reaches the report. Headers are captured while i =
            ' 1.
            For i = 1 To DataGridView1.Rows.Count - 1
                Dim code_p As String = ""
                Dim namo_sh As String = ""
                Dim jam_moavagh As String = ""
                Dim m1_1 As String = ""
                Dim m2_1 As String = ""
                Dim m3_1 As String = ""
                Dim k1_i As String = ""
                Dim k2_i As String = ""
                Dim k3_i As String = ""
                Dim t1 As String = ""
                Dim t2 As String = ""
                Dim jam_kol As String = ""
                Dim Da4 As SqlDataAdapter

                Dim noik As String
                code_p = Trim(DataGridView1.Rows(i).Cells(0).Value.ToString)
                ' Parameterised lookup of this person's pic row; each person's result is appended
                ' to the typed p_etlate_persnel table in ds, which the report receives along with
                ' "hogog".
                Da4 = New SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p" & _
                 "    and  code_a=@code_a  and code_sh=@code_sh" & _
                " and code_b=@code_b and code_da=@code_da" & _
                " and code_dy=@code_dy" & _
                 "   ", Fensaro.set_data.con)
                Da4.SelectCommand.Parameters.AddWithValue("@code_p", code_p)
                Da4.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
                Da4.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                Da4.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
                Da4.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
                Da4.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Dim d5 As DataTable = New DataTable

                ' A failed fill is caught and ignored, so the person still gets a "hogog" row
                ' without a picture row.
                Try
                    Da4.Fill(ds.Tables("p_etlate_persnel"))

                Catch ex As Exception

                End Try
                namo_sh = Trim(DataGridView1.Rows(i).Cells(1).Value.ToString)

                ' Resetting here puts each person's first matching column in bucket 1, the same
                ' slot that column had when the headers were built from row 1.
                num_mazaya = 1
                num_kosorat = 1
                num_taahodat = 1

                If data_karkard_5_6.Rows.Count > 0 Then
                    Dim Dt_karkard As DataTable = New DataTable
                    For sat = 0 To data_karkard_5_6.Rows.Count - 1
                        tatil = 0
                        marhaleI = 0
                        sayer_vaghaye = 0
                        ejbari = "0"
                        ' For the literal compared here the name must match exactly; every other
                        ' type matches with LIKE '%name%', so it can also hit longer names that
                        ' contain it. Only rows whose noe contains k are read.
                        If Trim(data_karkard_5_6.Rows(sat)(0).ToString) = "کارکرد عیدی" Then
                            ' Single quotes in code_p and the type name are doubled before being
                            ' placed in the SQL text.
                            Dt_karkard = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex)) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString), "'", "''") & "' and name = '" & Replace(Trim(data_karkard_5_6.Rows(sat)(0).ToString), "'", "''") & "' and noe like N'%k%' " & _
                                                      " and code_a='" & set_data.code_a & "' " & _
                                                     " and code_sh='" & set_data.code_sh & "'" & _
                                                    " and code_b='" & set_data.code_b & "'" & _
                                                    " and code_da='" & set_data.code_da & "'" & _
                                                    " and code_dy='" & set_data.code_dy & "' " & _
                                                                          " ", ClsFunction.DataType.DataTable)
                        Else
                            Dt_karkard = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & (Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex)) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(data_karkard_5_6.Rows(sat)(0).ToString), "'", "''") & "%' and noe like N'%k%' " & _
                                                      " and code_a='" & set_data.code_a & "' " & _
                                                     " and code_sh='" & set_data.code_sh & "'" & _
                                                    " and code_b='" & set_data.code_b & "'" & _
                                                    " and code_da='" & set_data.code_da & "'" & _
                                                    " and code_dy='" & set_data.code_dy & "' " & _
                                                                          " ", ClsFunction.DataType.DataTable)
                        End If

                        ' Sorts each returned row by its name: the Persian words for day or case
                        ' set tatil, hour sets marhaleI and minute sets sayer_vaghaye. A later row
                        ' of the same kind overwrites an earlier one, and Val makes non-numeric
                        ' amounts 0.
                        If Dt_karkard.Rows.Count > 0 Then
                            For as1 = 0 To Dt_karkard.Rows.Count - 1
                                If InStr(Dt_karkard.Rows(as1)(0).ToString, "روز") Then
                                    tatil = Val(Dt_karkard.Rows(as1)(1).ToString)
                                End If
                                If InStr(Dt_karkard.Rows(as1)(0).ToString, "مورد") Then
                                    tatil = Val(Dt_karkard.Rows(as1)(1).ToString)
                                End If
                                If InStr(Dt_karkard.Rows(as1)(0).ToString, "ساعت") Then
                                    marhaleI = Val(Dt_karkard.Rows(as1)(1).ToString)
                                End If
                                If InStr(Dt_karkard.Rows(as1)(0).ToString, "دقیقه") Then
                                    sayer_vaghaye = Val(Dt_karkard.Rows(as1)(1).ToString)
                                End If
                            Next
                        End If
                        ' Format examples: tatil 2, marhaleI 3, sayer_vaghaye 15 gives "2 _ 3 :
                        ' 15"; tatil 0 and marhaleI 4 gives "4 : 0"; tatil 5 alone gives "5"; all
                        ' zero leaves ejbari at "0".
                        If tatil > 0 And (marhaleI > 0 Or sayer_vaghaye > 0) Then
                            ejbari = tatil.ToString + " _ " + marhaleI.ToString + " : " + sayer_vaghaye.ToString

                        End If
                        If tatil = 0 And (marhaleI > 0 Or sayer_vaghaye > 0) Then
                            ejbari = marhaleI.ToString + " : " + sayer_vaghaye.ToString

                        End If
                        If tatil > 0 And (marhaleI = 0 And sayer_vaghaye = 0) Then
                            ejbari = tatil.ToString
                        End If
                        ' One line per karkard type, in the same order as the karkard header
                        ' lines.
                        If jam_moavagh = "" Then
                            jam_moavagh = ejbari

                        Else
                            jam_moavagh = jam_moavagh & vbCrLf + ejbari
                        End If
                    Next
                Else
                    noik = "0"
                    If jam_moavagh = "0" Then
                        jam_moavagh = noik
                    Else
                        jam_moavagh = jam_moavagh & vbCrLf + noik
                    End If
                End If
                ' With no extra karkard types, jam_moavagh is emptied, so the effective-karkard
                ' grid value becomes its only line.
                If data_karkard_5_6.Rows.Count = 0 Then jam_moavagh = ""
                ' Columns 0 and 1 hold code and name, so value columns start at 2.
                For j = 2 To DataGridView1.Columns.Count - 1
                    Dim s As String = ""
                    ' A cell whose Value is Nothing throws on ToString; the catch turns that into
                    ' an empty value.
                    Try
                        s = Trim(DataGridView1.Rows(i).Cells(j).Value.ToString)
                    Catch ex As Exception
                        s = ""
                    End Try
                    ' Zero and non-numeric text print blank: "0" and "abc" both become "". Val
                    ' reads only the leading number, so "1,200" gives 1 and is kept as the text
                    ' "1,200".
                    If Val(s) = 0 Then
                        s = ""
                    End If
                    Dim l As String
                    ' Hidden columns are left out of every group bucket but are still checked by
                    ' the sum_* test below.
                    If DataGridView1.Columns(j).Visible Then
                        ' The first character of the trimmed column name picks the group: M (or
                        ' the name sum_moavage) for mazaya, o, v or a listed name for kosorat, t
                        ' for taahodat.
                        l = Mid(Trim(DataGridView1.Columns(j).Name), 1, 1)
                        ' Names starting with s come here first; only sum_moavage stays, and every
                        ' other s name jumps to kosorat_check.
                        If l = "M" Or l = "s" Then

                            If Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage" Then
                                ' The effective-karkard column is not a mazaya; its value goes to
                                ' jam_moavagh as the last line under the karkard header.
                                If Trim(DataGridView1.Columns(j).HeaderText) <> "کارکرد موثر" Then
                                    ' Rotates over three buckets: with columns Ma, Mb, Mc and Md,
                                    ' bucket 1 gets Ma and Md, bucket 2 gets Mb and bucket 3 gets
                                    ' Mc, each line separated by CRLF in both header and value.
                                    If num_mazaya = 1 Then
                                        If i = 1 Then
                                            If mazaya1 = "" Then
                                                mazaya1 = Trim(DataGridView1.Columns(j).HeaderText)
                                            Else
                                                mazaya1 = mazaya1 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)

                                            End If
                                        End If
                                        If m1_1 = "" Then
                                            m1_1 = s
                                        Else
                                            m1_1 = m1_1 & vbCrLf & s
                                        End If
                                        num_mazaya = 2
                                    ElseIf num_mazaya = 2 Then
                                        If i = 1 Then
                                            If mazaya2 = "" Then
                                                mazaya2 = Trim(DataGridView1.Columns(j).HeaderText)

                                            Else
                                                mazaya2 = mazaya2 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                            End If
                                        End If
                                        If m2_1 = "" Then
                                            m2_1 = s
                                        Else
                                            m2_1 = m2_1 & vbCrLf & s

                                        End If
                                        num_mazaya = 3
                                    ElseIf num_mazaya = 3 Then
                                        If i = 1 Then
                                            If mazaya3 = "" Then
                                                mazaya3 = Trim(DataGridView1.Columns(j).HeaderText)

                                            Else
                                                mazaya3 = mazaya3 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                            End If
                                        End If
                                        If m3_1 = "" Then
                                            m3_1 = s
                                        Else
                                            m3_1 = m3_1 & vbCrLf & s

                                        End If
                                        num_mazaya = 1
                                    End If
                                Else
                                    If jam_moavagh = "" Then
                                        jam_moavagh = s

                                    Else
                                        jam_moavagh = jam_moavagh & vbCrLf + s
                                    End If
                                End If

                            Else
                                ' Jumps into the ElseIf body, so s-named columns other than
                                ' sum_moavage are tested against the kosorat name list.
                                GoTo kosorat_check
                            End If

                        ElseIf l = "o" Or l = "v" Or l = "m" Or l = "s" Then
kosorat_check:
                            ' Only o or v prefixes and these exact names count; other m or s
                            ' names, including sum_mazaya and the other sum_* columns, match
                            ' nothing here and go into no bucket.
                            If Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "o" Or
                            Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "v" Or
                            Trim(DataGridView1.Columns(j).Name) = "mablag_maliat" Or
                            Trim(DataGridView1.Columns(j).Name) = "sum_mablag_maliat_gamli" Or
                            Trim(DataGridView1.Columns(j).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage_k" Then

                                ' The same three-way rotation as mazaya, kept with its own
                                ' counter.
                                If num_kosorat = 1 Then
                                    If i = 1 Then
                                        If kosorat1 = "" Then
                                            kosorat1 = Trim(DataGridView1.Columns(j).HeaderText)

                                        Else
                                            kosorat1 = kosorat1 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                        End If
                                    End If
                                    If k1_i = "" Then
                                        k1_i = s
                                    Else
                                        k1_i = k1_i & vbCrLf & s
                                    End If
                                    num_kosorat = 2
                                ElseIf num_kosorat = 2 Then
                                    If i = 1 Then
                                        If kosorat2 = "" Then
                                            kosorat2 = Trim(DataGridView1.Columns(j).HeaderText)

                                        Else
                                            kosorat2 = kosorat2 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                        End If
                                    End If
                                    If k2_i = "" Then
                                        k2_i = s
                                    Else
                                        k2_i = k2_i & vbCrLf & s
                                    End If
                                    num_kosorat = 3
                                ElseIf num_kosorat = 3 Then
                                    If i = 1 Then
                                        If kosorat3 = "" Then
                                            kosorat3 = Trim(DataGridView1.Columns(j).HeaderText)

                                        Else
                                            kosorat3 = kosorat3 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                        End If
                                    End If
                                    If k3_i = "" Then
                                        k3_i = s
                                    Else
                                        k3_i = k3_i & vbCrLf & s
                                    End If
                                    num_kosorat = 1
                                End If
                            End If
                        ElseIf l = "t" Then
                            ' Taahodat rotate over two buckets only: the 1st, 3rd and 5th t
                            ' columns go to bucket 1, and the 2nd and 4th go to bucket 2.
                            If num_taahodat = 1 Then
                                If i = 1 Then
                                    If taahodat1 = "" Then
                                        taahodat1 = Trim(DataGridView1.Columns(j).HeaderText)

                                    Else
                                        taahodat1 = taahodat1 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If
                                End If
                                If t1 = "" Then
                                    t1 = s
                                Else
                                    t1 = t1 & vbCrLf & s
                                End If
                                num_taahodat = 2
                            ElseIf num_taahodat = 2 Then
                                If i = 1 Then
                                    If taahodat2 = "" Then
                                        taahodat2 = Trim(DataGridView1.Columns(j).HeaderText)

                                    Else
                                        taahodat2 = taahodat2 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                    End If
                                End If

                                If t2 = "" Then
                                    t2 = s
                                Else
                                    t2 = t2 & vbCrLf & s

                                End If
                                num_taahodat = 1
                            End If
                        End If
                    End If

                    ' jam_kol collects the four total columns whether or not they are visible,
                    ' with a blank line (two CRLF) between them.
                    If Trim(DataGridView1.Columns(j).Name) = "sum_mazaya" Or Trim(DataGridView1.Columns(j).Name) = "sum_kosorat" Or _
                    Trim(DataGridView1.Columns(j).Name) = "sum_tahodatt" Or Trim(DataGridView1.Columns(j).Name) = "sum_daryafti" Then
                        If jam_kol = "" Then
                            jam_kol = s
                        Else
                            jam_kol = jam_kol & vbCrLf & vbCrLf & s

                        End If
                    End If

                Next
                ' Each row except the last becomes a "hogog" row, with its grid index as the last
                ' value. With 5 grid rows, i = 1 to 3 are added and i = 4 becomes the totals; with
                ' exactly 2 rows no "hogog" row is added.
                If i <> DataGridView1.Rows.Count - 1 Then


                    ' The 13 values are positional, so their order must match the column order of
                    ' DataSet1's "hogog" table.
                    ds.Tables("hogog").Rows.Add(code_p, namo_sh, jam_moavagh, m1_1, m2_1, m3_1, _
                                                k1_i, k2_i, k3_i, t1, t2, jam_kol, i)

                Else
                    sum_mazaya1 = m1_1
                    sum_mazaya2 = m2_1
                    sum_mazaya3 = m3_1
                    sum_kosorat1_ij = k1_i
                    sum_kosorat2_ij = k2_i
                    sum_kosorat3_ij = k3_i

                    ' The taahodat totals are kept in sum_kosorat1 and sum_kosorat2 and later sent
                    ' as jam_taahodat1 and jam_taahodat2.
                    sum_kosorat1 = t1
                    sum_kosorat2 = t2
                    jam_kol_sanavat = jam_kol

                End If
            Next
        End If
        ' Bound after every row has been added, so the report sees both the "hogog" rows and the
        ' picture rows.
        rep_hogog.SetDataSource(ds)
        Dim amzakonadegan1 As String = ""
        Dim amzakonadegan2 As String = ""
        Dim amzakonadegan3 As String = ""

        Dim semat1 As String = ""
        Dim semat2 As String = ""
        Dim semat3 As String = ""

        Dim d1 As DataTable = New DataTable
        tarikh = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) + "/" + set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString + "/01"
        ' The signer queries below compare against set_data.date_roze as text, so they depend on
        ' date_as, date_ta and date_roze sharing one format.
        tarikh = set_data.date_roze

        ' The first-rank signer whose date_as to date_ta range contains tarikh; only the first
        ' returned row is used.
        d1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'اول' " & _
            " and code_a='" & set_data.code_a & "' " & _
           " and code_sh='" & set_data.code_sh & "'" & _
          " and code_b='" & set_data.code_b & "'" & _
          " and code_da='" & set_data.code_da & "'" & _
        " and code_dy='" & set_data.code_dy & "' " & _
                           " ", ClsFunction.DataType.DataTable)

        ' With no matching signer, the title and name parameters stay empty strings instead of
        ' failing.
        If d1.Rows.Count > 0 Then
            semat1 = Trim(d1.Rows(0)(0).ToString)
            amzakonadegan1 = Trim(d1.Rows(0)(1).ToString)
        End If
        ' The same lookup for the second-rank signer.
        d1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم' " & _
            " and code_a='" & set_data.code_a & "' " & _
           " and code_sh='" & set_data.code_sh & "'" & _
          " and code_b='" & set_data.code_b & "'" & _
          " and code_da='" & set_data.code_da & "'" & _
        " and code_dy='" & set_data.code_dy & "' " & _
                           " ", ClsFunction.DataType.DataTable)

        If d1.Rows.Count > 0 Then
            semat2 = Trim(d1.Rows(0)(0).ToString)
            amzakonadegan2 = Trim(d1.Rows(0)(1).ToString)
        End If
        ' The same lookup for the third-rank signer.
        d1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم' " & _
            " and code_a='" & set_data.code_a & "' " & _
           " and code_sh='" & set_data.code_sh & "'" & _
          " and code_b='" & set_data.code_b & "'" & _
          " and code_da='" & set_data.code_da & "'" & _
        " and code_dy='" & set_data.code_dy & "' " & _
                           " ", ClsFunction.DataType.DataTable)
        If d1.Rows.Count > 0 Then
            semat3 = Trim(d1.Rows(0)(0).ToString)
            amzakonadegan3 = Trim(d1.Rows(0)(1).ToString)
        End If

        ' These parameter names, spelled samat, must exist in rep_mohasebe_hogog, or
        ' SetParameterValue fails.
        rep_hogog.SetParameterValue("samat1", semat1)
        rep_hogog.SetParameterValue("name1", amzakonadegan1)
        rep_hogog.SetParameterValue("samat2", semat2)
        rep_hogog.SetParameterValue("name2", amzakonadegan2)
        rep_hogog.SetParameterValue("samat3", semat3)
        rep_hogog.SetParameterValue("name3", amzakonadegan3)

        rep_hogog.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' The month name comes from set_name_mah with the same index plus one used for the
        ' queries.
        rep_hogog.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
        rep_hogog.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        ' When NoeMali is 3, the company line is a literal prefix plus the TDeh text; otherwise it
        ' is set_data.name_shercat.
        If set_narmafzar.NoeMali = 3 Then
            rep_hogog.SetParameterValue("shercat", "دهیاری " + Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))

        Else
            rep_hogog.SetParameterValue("shercat", Trim(set_data.name_shercat))

        End If

        ' A checked CheckBx2 leaves the date blank; otherwise the date is tabdil applied to the
        ' year, month and day of dRemoteDate.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep_hogog.SetParameterValue("tarikh", "")
        Else
            rep_hogog.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))

        End If

        rep_hogog.SetParameterValue("karkard", karkard)
        rep_hogog.SetParameterValue("mazaya1", mazaya1)
        rep_hogog.SetParameterValue("mazaya2", mazaya2)
        ' Index 2 of C2 selects the alternate report title; every other index uses the default
        ' title.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            rep_hogog.SetParameterValue("Noe", "لیست معوقه حقوق و مزایا ماه")
        Else
            rep_hogog.SetParameterValue("Noe", "لیست حقوق و مزایا ماه")
        End If


        rep_hogog.SetParameterValue("mazaya3", mazaya3)
        rep_hogog.SetParameterValue("kosorat1", kosorat1)
        rep_hogog.SetParameterValue("kosorat2", kosorat2)
        rep_hogog.SetParameterValue("kosorat3", kosorat3)
        rep_hogog.SetParameterValue("taahodat1", taahodat1)
        rep_hogog.SetParameterValue("taahodat2", taahodat2)
        ' Totals come from the last grid row's values, in the same bucket order as the headers.
        rep_hogog.SetParameterValue("jam_mazaya1", sum_mazaya1)
        rep_hogog.SetParameterValue("jam_mazaya2", sum_mazaya2)
        rep_hogog.SetParameterValue("jam_mazaya3", sum_mazaya3)
        rep_hogog.SetParameterValue("jam_kosorat1", sum_kosorat1_ij)
        rep_hogog.SetParameterValue("jam_kosorat2", sum_kosorat2_ij)
        rep_hogog.SetParameterValue("jam_kosorat3", sum_kosorat3_ij)

        rep_hogog.SetParameterValue("jam_taahodat1", sum_kosorat1)
        rep_hogog.SetParameterValue("jam_taahodat2", sum_kosorat2)
        rep_hogog.SetParameterValue("jam_kol", jam_kol_sanavat)

        ' ShowDialog blocks until the viewer form closes.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_hogog
        Form_gozaresh.ShowDialog()
    End Sub


End Class
