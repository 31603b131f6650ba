' Computes an employee's effective working days for one payroll month by evaluating a stored
' formula whose "kar…" parameter tokens are replaced with totals of that month's attendance
' entries. Hour and minute entries are turned into days using the daily working time read from
' p_tagvim_datagrid, so saat_roz must be loaded before any token is replaced. hasab_karkad_moaser
' and karkard share this substitution and evaluation. Both write their result into class-level
' state and into DataGridView1; karkard also sets gaybat, a tooltip and a comparison flag. Every
' query is narrowed by the same code_a, code_sh, code_b, code_da and code_dy values, and set_mah
' supplies the padded month for date strings.
Imports calriro
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zero-pads a month for "yyyy/mm/dd" style strings: "3" gives "03", "12" is returned
    ''' unchanged, and a non-numeric or empty input gives "00" because Val returns 0.
    ''' </summary>
    Public Function set_mah(ByVal mah As String) As String
        Dim result As String = mah
        ' Val is used so that an already padded "03" is rebuilt as "03" and not as "003".
        If Val(mah) < 10 Then
            result = "0" & Val(mah)
        End If
        Return result

    End Function


    ''' <summary>
    ''' Returns the day count of a month as a string: months up to 6 give 31, months 7 to 11 give
    ''' 30, and month 12 gives 29 or 30.
    ''' </summary>
    Public Function set_Roz(ByVal mah As String) As String
        Dim roz As String = 31
        If Val(mah) < 7 Then roz = 31

        If (Val(mah) > 6 And Val(mah) < 12) Then
            roz = 30
        End If
        If Val(mah) > 11 Then
            roz = 29
            ' Uses the class-level sal, not a parameter. If converting "sal/12/30" yields a valid
            ' date, the year's last month is taken to have 30 days.
            If IsDate(shamsi_to_miliadi.tabdil(Trim(sal) & "/12/30")) = True Then roz = 30
        End If
        Return roz
    End Function
    ''' <summary>
    ''' Evaluates the effective-work formula for one employment code and property code, for the
    ''' person code_p in month mah of year sal. It returns the rounded result, or 0 when no formula
    ''' exists or the evaluation throws, because the Catch below is empty.
    ''' </summary>
    Function hasab_karkad_moaser(ByVal code_estakdam As Integer, ByVal code_p As String, ByVal code_khososiyat As Integer, ByVal sal As Integer, ByVal mah As Integer) As Double


        Dim khososiat_vorodi As String

        Dim khososiyat() As String
        Dim karkard As String
        Dim tmp As String
        Dim value As Double = 0
        Dim name_karkard, dt, dt3, dt4 As New DataTable
        Dim objDbfunctions As calriro.ClsFunction = calriro.modPublic.objDbfunctions

        ' Finds the calendar row for this month in the fiscal year whose shoro..payan range
        ' contains the first day of the month, for example "1402/05/01".
        dt4 = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(code_estakdam) & "'" & _
                                    "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                    " and mah=" & Val(mah) & " and salmali in (select code from p_sal_mali where  shoro<='" & Trim(sal) & "/" & set_mah(mah) & "/01'" & _
                                    "       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                                    "  and  payan>='" & Trim(sal) & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)


        If dt4.Rows.Count > 0 Then
            ' Converts hours and minutes to decimal hours, for example 7 h 20 min gives 7.33. If
            ' no calendar row exists, saat_roz keeps whatever value the class already holds.
            saat_roz = Math.Round(Val(dt4.Rows(0).Item(0).ToString) + (Val(dt4.Rows(0).Item(1).ToString) / 60), 2)

        End If


        Try


            ' The formula is a "~"-separated expression such as "kar1~+~kar2~*~0.5". Only its
            ' first matching row is used.
            dt3 = objDbfunctions.FunQry(" SELECT ebarat_mohasabati from p_avmazaya_mohasebat   where code_estekhdam=" & Val(code_estakdam) & _
                                     "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                     "  and code_khososiat=" & Val(code_khososiyat) & " and  name_mazaya=N'کارکرد موثر' ", ClsFunction.DataType.DataTable)


            If dt3.Rows.Count > 0 Then
                khososiat_vorodi = Trim(dt3.Rows(0).Item(0).ToString)
                khososiyat = Split(khososiat_vorodi, "~", , CompareMethod.Binary)

                For idx As Integer = 0 To khososiyat.GetUpperBound(0)
                    ' Single-character pieces such as operators are left unchanged. Only pieces
                    ' whose trimmed text starts with "kar" are treated as parameters.
                    If khososiyat(idx) <> "" And khososiyat(idx).Length > 1 Then
                        karkard = Mid(Trim(khososiyat(idx)), 1, 3)
                        If karkard = "kar" Then
                            Dim kar_mozade_mahane As Double = 0
                            ' Maps the parameter token to the display name of the attendance item.
                            ' The token itself is used as the lookup key.
                            name_karkard = objDbfunctions.FunQry("select name_karkard from p_av_karkard where parameter='" & Replace(Trim(khososiyat(idx)), "'", "''") & "' " & _
                                            "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                            " ", ClsFunction.DataType.DataTable)

                            If name_karkard.Rows.Count > 0 Then



                                ' Matches monthly entries by a substring of that name, so several
                                ' entries (for example day, hour and minute variants of the same
                                ' item) can all contribute.
                                dt = objDbfunctions.FunQry("select name,magdar from p_Ev_Etelaate_Mahane where " & _
                                                               "  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                                               " and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Replace(Trim(code_p), "'", "''") & "'" & _
                                                               " and name like N'%" & Replace(Trim(name_karkard.Rows(0).Item(0).ToString), "'", "''") & "%'", ClsFunction.DataType.DataTable)

                                If dt.Rows.Count > 0 Then
                                    For i As Integer = 0 To dt.Rows.Count - 1
                                        ' InStr returns positions, and Or on two integers is
                                        ' nonzero when either word is present. A name containing
                                        ' "روز" (day) or "مورد" (item) therefore adds its raw
                                        ' amount once.
                                        If InStr(dt.Rows(i).Item(0).ToString, "روز", CompareMethod.Binary) Or InStr(dt.Rows(i).Item(0).ToString, "مورد", CompareMethod.Binary) Then
                                            kar_mozade_mahane = kar_mozade_mahane + Val(dt.Rows(i).Item(1).ToString)
                                        End If
                                        ' The Boolean (True = -1) is combined bitwise with the
                                        ' "ساعت" (hour) position, so the result is nonzero only
                                        ' when "hour" appears and "دقیقه" (minute) does not.
                                        If (InStr(dt.Rows(i).Item(0).ToString, "ساعت", CompareMethod.Binary) And InStr(dt.Rows(i).Item(0).ToString, "دقیقه", CompareMethod.Binary) < 1) Then
                                            kar_mozade_mahane = kar_mozade_mahane + (Val(dt.Rows(i).Item(1).ToString) / saat_roz)
                                        End If
                                        If InStr(dt.Rows(i).Item(0).ToString, "دقیقه", CompareMethod.Binary) Then
                                            ' Minutes are converted to days: with saat_roz = 8, an
                                            ' entry of 120 minutes adds 120 / 480 = 0.25.
                                            kar_mozade_mahane = kar_mozade_mahane + (Val(dt.Rows(i).Item(1).ToString) / (60 * saat_roz))
                                        End If
                                    Next

                                End If


                            End If
                            ' The token is replaced by its total, or by 0 when the name lookup or
                            ' the entries query finds nothing, so the expression stays evaluable.
                            khososiyat(idx) = kar_mozade_mahane.ToString
                        End If

                    End If


                Next
                ' Pieces are joined without separators: "kar1~+~kar2" with totals 20 and 2.5
                ' becomes "20+2.5", which evaluates to 22.5.
                tmp = Join(khososiyat, "")


                tmp = Evaluator.EvalToString(tmp)

                value = Math.Round(Val(tmp), 2)
                karkard_moaserAliAli = value
                ' Always writes to grid row 1. If that row is missing, the exception is swallowed,
                ' but value has already been set and is returned.
                DataGridView1.Rows(1).Cells(column_karkard_moaser).Value = value


            End If
        Catch ex As Exception

        End Try

        Return value
    End Function
    ''' <summary>
    ''' Recomputes effective work for the person in grid row "rows" (code in cell 0), using the
    ''' property code found in row 0 of "column". It updates karkard_moaser, karkard_moaserAliAli,
    ''' gaybat and the grid cell with its Tag and tooltip, and sets test_karkart_moaser_ba_tagvim.
    ''' Errors inside the Try are rethrown to the caller.
    ''' </summary>
    Public Sub karkard(ByVal rows As Integer, ByVal column As Integer)
        Dim khososiat_vorodi As String
        Dim khososiyat() As String
        Dim karkard_str As String
        Dim dt, dt3, dt4 As New DataTable
        Dim dt2 As DataTable
        Dim tmp As String
        Dim list As ListBox
        Dim x_string As String

        Dim value As Double
        Dim name_karkard As New DataTable
        Dim objDbfunctions As calriro.ClsFunction = calriro.modPublic.objDbfunctions

        ' In mohasebe_moavage mode, the already stored "کارکرد موثر" amount from
        ' p_M_Mohasebe_Hogog is loaded first. The formula result computed later does not replace
        ' it.
        If mohasebe_moavage And F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible Then
            dt3 = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString), "'", "''") & "' " & _
                                                           "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                                           " and name_amalkar like N'%کارکرد موثر%' ", ClsFunction.DataType.DataTable)

            If dt3.Rows.Count > 0 Then
                If F_Frm_Ev_Etelaate_Mahane_Fardi2.i = 1 Then
                    If Val(dt3.Rows(0).Item(0).ToString) = 31 Then
                    End If

                End If
                karkard_moaser = Val(dt3.Rows(0).Item(0).ToString)
                karkard_moaserAliAli = Val(dt3.Rows(0).Item(0).ToString)
            End If
        End If
        If mohasebe_moavage And F_Frm_Ev_Etelaate_Mahane2.Visible Then
            dt3 = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString), "'", "''") & "' " & _
                                                          "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                                          " and name_amalkar like N'%کارکرد موثر%' ", ClsFunction.DataType.DataTable)

            If dt3.Rows.Count > 0 Then
                If F_Frm_Ev_Etelaate_Mahane2.i = 1 Then
                    If Val(dt3.Rows(0).Item(0).ToString) = 31 Then
                    End If

                End If
                karkard_moaser = Val(dt3.Rows(0).Item(0).ToString)
                karkard_moaserAliAli = Val(dt3.Rows(0).Item(0).ToString)
            End If
        End If
        gaybat = 0

        ' The local flag (karkard) and the class field (karkart) are separate variables. The local
        ' one records whether an item-type entry contributed, and the field receives the final
        ' comparison result.
        Dim test_karkard_moaser_ba_tagvim As Boolean = False
        test_karkart_moaser_ba_tagvim = False


        ' Same calendar lookup as hasab_karkad_moaser, plus the rooz column, which is used for
        ' gaybat.
        dt4 = objDbfunctions.FunQry(" SELECT saat,dagige,rooz from p_tagvim_datagrid   where code_estekhdam='" & Val(code_estakhdam) & "'" & _
                                                                    "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                                                    " and mah=" & Val(mah) & " and salmali in (select code from p_sal_mali where  shoro<='" & Replace(Trim(sal), "'", "''") & "/" & Replace(set_mah(mah), "'", "''") & "/01'" & _
                                                                    "       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                                                                    "  and  payan>='" & Replace(Trim(sal), "'", "''") & "/" & Replace(set_mah(mah), "'", "''") & "/01' )", ClsFunction.DataType.DataTable)
        If dt4.Rows.Count > 0 Then

            saat_roz = Math.Round(Val(dt4.Rows(0).Item(0).ToString) + (Val(dt4.Rows(0).Item(1).ToString) / 60), 2)
        End If
        Try


            dt3 = objDbfunctions.FunQry(" SELECT ebarat_mohasabati ,ebarat_sharti,tarjome_ebarat_mohasabati  from p_avmazaya_mohasebat   where code_estekhdam='" & Val(code_estakhdam) & "'" & _
                                    "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                    "  and code_khososiat=" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & " and  name_mazaya=N'کارکرد موثر' ", ClsFunction.DataType.DataTable)
            If dt3.Rows.Count > 0 Then

                khososiat_vorodi = Trim(dt3.Rows(0).Item(0).ToString)

                khososiyat = Split(khososiat_vorodi, "~", , CompareMethod.Binary)

                For idx As Integer = 0 To khososiyat.GetUpperBound(0)
                    If khososiyat(idx) <> "" And khososiyat(idx).Length > 1 Then
                        karkard_str = Mid(Trim(khososiyat(idx)), 1, 3)
                        If karkard_str = "kar" Then
                            value = 0

                            name_karkard = objDbfunctions.FunQry("select name_karkard from p_av_karkard where parameter='" & Replace(Trim(khososiyat(idx)), "'", "''") & "' " & _
                                                                    "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                            " ", ClsFunction.DataType.DataTable)

                            If name_karkard.Rows.Count > 0 Then


                                ' DISTINCT collapses identical name/amount pairs, so two equal
                                ' entries under the same name are counted once.
                                dt = objDbfunctions.FunQry("select DISTINCT   name,magdar from p_Ev_Etelaate_Mahane  where  " & _
                                                           "code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                                              " and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString), "'", "''") & "' " & _
                                                               "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                                              " and name like N'%" & Replace(Trim(name_karkard.Rows(0).Item(0).ToString), "'", "''") & "%'", ClsFunction.DataType.DataTable)

                                If dt.Rows.Count > 0 Then


                                    For i As Integer = 0 To dt.Rows.Count - 1
                                        If InStr(dt.Rows(i).Item(0).ToString, "روز") Then
                                            value = value + Val(dt.Rows(i).Item(1).ToString)
                                        End If

                                        If InStr(dt.Rows(i).Item(0).ToString, "مورد") Then
                                            value = value + Val(dt.Rows(i).Item(1).ToString)
                                            ' An item-count ("مورد") entry forces the comparison
                                            ' flag to True at the end, whatever the totals are.
                                            test_karkard_moaser_ba_tagvim = True
                                        End If
                                        If (InStr(dt.Rows(i).Item(0).ToString, "ساعت") And (InStr(dt.Rows(i).Item(0).ToString, "دقیقه") < 1)) Then
                                            value = value + (Val(dt.Rows(i).Item(1).ToString) / saat_roz)
                                        End If

                                        If InStr(dt.Rows(i).Item(0).ToString, "دقیقه") Then
                                            value = value + (Val(dt.Rows(i).Item(1).ToString) / (60 * saat_roz))
                                        End If
                                    Next

                                End If
                            End If
                            khososiyat(idx) = value.ToString

                        End If
                    End If
                Next

                dt2 = New DataTable
                tmp = Join(khososiyat, "")
                tmp = Evaluator.EvalToString(tmp)
                ' The evaluated result replaces karkard_moaser only outside mohasebe_moavage mode
                ' and only while one of the two entry forms is visible. Otherwise the earlier
                ' value is kept.
                If mohasebe_moavage = False And F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible Then
                    karkard_moaser = Math.Round(Val(tmp), 2)
                    karkard_moaserAliAli = Math.Round(Val(tmp), 2)
                End If

                If mohasebe_moavage = False And F_Frm_Ev_Etelaate_Mahane2.Visible Then
                    karkard_moaser = Math.Round(Val(tmp), 2)
                    karkard_moaserAliAli = Math.Round(Val(tmp), 2)
                End If


                If dt4.Rows.Count > 0 Then
                    ' Absence is the calendar's day count minus the effective work, for example 30
                    ' - 27.5 = 2.5.
                    gaybat = Val(dt4.Rows(0).Item(2).ToString) - karkard_moaser
                End If
                DataGridView1.Rows(rows).Cells(column_karkard_moaser).Value = karkard_moaser
                ' The Tag keeps the substituted expression, for example " + 20+2.5".
                DataGridView1.Rows(rows).Cells(column_karkard_moaser).Tag = " + " & Join(khososiyat, "")


                list = New ListBox
                x_string = ""

                ' Splits the readable formula text on "~" by hand. The loop starts at index 1, so
                ' the first character of the trimmed text is never copied.
                For i As Integer = 1 To Len(Trim(dt3.Rows(0).Item(2).ToString)) - 1
                    If Trim(dt3.Rows(0).Item(2).ToString).ToString.Chars(i) <> "~" Then
                        x_string = x_string & Trim(dt3.Rows(0).Item(2).ToString).ToString.Chars(i)
                    Else
                        list.Items.Add(Trim(Replace(Trim(x_string), "~", "")))
                        x_string = ""
                    End If

                Next
                ' The text after the last "~" is added here, since the loop adds a segment only
                ' when it meets a separator.
                list.Items.Add(Trim(Replace(Trim(x_string), "~", "")))
                Dim final_string As String = ""

                If list.Items.Count > 0 Then
                    For idx As Integer = 0 To list.Items.Count - 1
                        ' Non-numeric words get a leading space and numbers are appended directly.
                        ' Items "Days", "+", "2" give "Days" → "Days +" → "Days +2".
                        If Val(list.Items.Item(idx)) = 0 And Trim(list.Items.Item(idx)) <> "0" And Trim(list.Items.Item(idx)) <> "." Then
                            final_string = Trim(final_string) & " " & Trim(list.Items.Item(idx))
                        Else
                            final_string = Trim(final_string) & Trim(list.Items.Item(idx))
                        End If

                    Next

                Else
                    list.Items.Clear()
                End If


                DataGridView1.Rows(rows).Cells(column_karkard_moaser).ToolTipText = " + " & final_string

                If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible Then
                    Dim dege_kamtar_az_morede_tagvim As Integer = 0


                    ' CType rounds the Double to the nearest Integer with ties to even, so 27.5
                    ' becomes 28 and 26.5 becomes 26.
                    dege_kamtar_az_morede_tagvim = CType((Val(F_Frm_Ev_Etelaate_Mahane_Fardi2.DataGridView1.Rows(0).Cells(3).Value.ToString)), Integer)
                    If karkard_moaser <= dege_kamtar_az_morede_tagvim Or test_karkard_moaser_ba_tagvim Then
                        test_karkart_moaser_ba_tagvim = True
                    End If

                End If

                If F_Frm_Ev_Etelaate_Mahane2.Visible Then
                    Dim dege_kamtar_az_morede_tagvim As Integer = 0


                    ' The Mahane2 form supplies its limit from row 1, cell 12, whereas the Fardi2
                    ' form uses row 0, cell 3.
                    dege_kamtar_az_morede_tagvim = CType((Val(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(1).Cells(12).Value.ToString)), Integer)

                    If karkard_moaser <= dege_kamtar_az_morede_tagvim Or test_karkard_moaser_ba_tagvim Then
                        test_karkart_moaser_ba_tagvim = True
                    End If

                End If
            End If
        Catch ex As Exception
            ' Rethrowing here means grid, parsing and query errors in the formula part reach the
            ' caller, unlike hasab_karkad_moaser, which returns silently.
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Builds the last-day date string for a month without padding the month, for example ("1402",
    ''' "7") gives "1402/7/30". Month 12 always ends on 29, and months above 12 give an empty
    ''' string.
    ''' </summary>
    Private Function setmaxdate(ByVal sal As String, ByVal mah As String) As String
        Dim maxdate As String = ""

        If Val(mah) < 7 Then maxdate = sal.ToString + "/" + mah.ToString + "/31"

        If (Val(mah) > 6 And Val(mah) < 12) Then
            maxdate = sal.ToString + "/" + mah.ToString + "/30"
        End If
        If Val(mah) = 12 Then
            maxdate = sal.ToString + "/" + mah.ToString + "/29"
        End If
        Return maxdate


    End Function

End Class
