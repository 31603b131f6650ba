' Option Compare Text makes the string = and <> tests in this file ignore letter case. The form
' turns its filter controls into SQL condition text: each filled pair of boxes or chosen option
' adds an " and (...)" clause to strings kept outside the method, mainly shart, with separate
' strings for the bank and income code ranges. Account codes are bounded by nested If chains that
' pick the deepest code level the user filled, which amounts to a lexicographic range test on the
' code columns. Noetatriktavafogi is set along the way. After every string is assembled, the list
' form is reloaded through dg_show1 or dg_show if it is open, and this form closes.
Option Compare Text

Partial Public Class Form_Kh_Daftar_As_Daryaftani_Filter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the filter from scratch on each call: the flag, shart, shart_bank and shart_daramad
    ''' are reset first, so an earlier filter does not carry over into the new one. Every clause
    ''' begins with " and ", so these strings are fragments meant to follow some other condition,
    ''' not complete WHERE clauses. Most range filters need both ends filled; a pair with one end
    ''' left empty adds no clause at all.
    ''' </summary>
    Private Sub nomayesh()
        ' Raised further down when the filter involves datetavafogi, either through a date range
        ' on it or through the c1 choice at index 6; it starts false so that a filter using
        ' neither leaves it off.
        Noetatriktavafogi = False
        shart = ""
        shart_bank = ""
        shart_daramad = ""
        ' Both boxes must pass IsDate after tabdil converts them, but the raw typed text, not the
        ' converted value, is what goes into the SQL. Because = binds tighter than And, the test
        ' reads IsDate(a) And (IsDate(b) = True), which gives the same result as testing both
        ' dates directly.
        If IsDate(tabdil(t1.Text)) And IsDate(tabdil(t2.Text)) = True Then
            ' Single quotes are doubled so that an apostrophe typed in the box stays inside the
            ' string literal. BETWEEN makes both ends of the range inclusive.
            shart = shart & " and (date_chek between '" & Replace(t1.Text, "'", "''") & "' and '" & Replace(t2.Text, "'", "''") & "') "
        End If
        ' Same date-range rule for datetavafogi; a filled range also raises Noetatriktavafogi.
        If IsDate(tabdil(t60.Text)) And IsDate(tabdil(t61.Text)) = True Then
            shart = shart & " and (datetavafogi between '" & Replace(t60.Text, "'", "''") & "' and '" & Replace(t61.Text, "'", "''") & "') "
            Noetatriktavafogi = True
        End If
        ' Trim is used only for the emptiness test; the check numbers go into the SQL untrimmed,
        ' so any leading or trailing spaces become part of the bounds.
        If Trim(t3.Text) <> "" And Trim(t4.Text) <> "" Then
            shart = shart & " and (sh_chek between '" & Replace(t3.Text, "'", "''") & "' and '" & Replace(t4.Text, "'", "''") & "') "
        End If
        ' Commas used as thousands separators are stripped before CDec. Both amounts must be above
        ' zero for the clause to be added. CDec throws if either box is empty or not numeric after
        ' the commas are removed, so these boxes need a number, such as 0, for the method to run
        ' through.
        If CDec(Replace(t5.Text, ",", "")) > 0 And CDec(Replace(t6.Text, ",", "")) > 0 Then
            ' Example: t5 = "1,000" and t6 = "5,000" become 1000 and 5000, giving the clause
            ' mablag_chek between '1000' and '5000'.
            shart = shart & " and (mablag_chek between '" & CDec(Replace(t5.Text, ",", "")) & "' and '" & CDec(Replace(t6.Text, ",", "")) & "') "
        End If
        If Trim(t7.Text) <> "" Then
            ' A single account number in t7 gives an exact match on sh_jari.
            shart = shart & " and (sh_jari = '" & Replace(t7.Text, "'", "''") & "') "
        End If
        ' SelectedIndex 0 to 4, and also -1 when nothing is selected, filter noe_chekA by the
        ' combo's visible text. Index 5 passes neither this test nor the next one, so it adds no
        ' condition.
        If c1.SelectedIndex < 5 Then
            shart = shart & " and ( " & toPersianSQL(" noe_chekA = N'" & Replace(Trim(c1.Text), "'", "''") & "' ") & ") "
        End If
        ' Choice 6 keeps only rows whose datetavafogi is not empty and raises the same flag that a
        ' datetavafogi date range raises.
        If c1.SelectedIndex = 6 Then
            shart = shart & " and datetavafogi <>'' "
            Noetatriktavafogi = True
        End If
        ' code_bank is set outside this method; zero or less means no bank branch filter is
        ' applied.
        If code_bank > 0 Then
            shart = shart & " and code_bank_shobe ='" & code_bank & "'"
        End If
        ' s11 collects the code range clauses on the _h_a columns and s22 the same ranges on the
        ' _t_a columns. The two are merged further down with OR, so a row passes if either set of
        ' codes falls inside the range.
        Dim s11 As String = ""
        Dim s22 As String = ""
        ' Lower bound on the five-level code (g, k, m, t, t2), chosen by the deepest level filled;
        ' the OR branches amount to a lexicographic >= comparison. Example with g1=1, k1=2, m1=3,
        ' tr1=4, tr12=5: a row with codes 1,2,3,4,7 passes through the last branch, 1,2,5,0,0
        ' passes through code_m_h_a > 3, and 1,2,3,4,2 fails every branch.
        If k1 > 0 And m1 > 0 And tr1 > 0 And tr12 > 0 Then
            s11 = s11 & " and ((code_g_h_a =" & g1 & " and code_k_h_a >" & k1 & ") " & _
                                               "or  (code_g_h_a >" & g1 & ") " & _
                                               "or (code_g_h_a =" & g1 & " and code_k_h_a =" & k1 & " and code_m_h_a = " & m1 & " and code_t_h_a > " & tr1 & " ) " & _
                                               "or (code_g_h_a =" & g1 & " and code_k_h_a =" & k1 & " and code_m_h_a > " & m1 & "  )or (code_g_h_a =" & g1 & " and code_k_h_a =" & k1 & " and code_m_h_a = " & m1 & " and code_t_h_a = " & tr1 & " and code_t2_h_a >= " & tr12 & " )  ) "
        Else
            ' Four levels filled: lexicographic >= on (g, k, m, t). With g1=1, k1=2, m1=3, tr1=4,
            ' the row 1,2,3,4 passes through code_t_h_a >= 4, while 1,2,3,3 does not.
            If g1 > 0 And k1 > 0 And m1 > 0 And tr1 > 0 Then
                s11 = s11 & " and ((code_g_h_a =" & g1 & " and code_k_h_a >" & k1 & ") " & _
                                                    "OR (code_g_h_a =" & g1 & " and " & _
                                                    "code_k_h_a=" & k1 & " and " & _
                                                    "code_m_h_a >" & m1 & ") " & _
                                                    " OR " & _
                                                    "(code_g_h_a =" & g1 & " and " & _
                                                    "code_k_h_a=" & k1 & " and " & _
                                                    "code_m_h_a =" & m1 & " and " & _
                                                    "code_t_h_a >=" & tr1 & " ) " & _
                                                     "OR  (code_g_h_a >" & g1 & "))"
            Else
                ' Three levels filled: >= on (g, k, m). With g1=1, k1=2, m1=3, the rows 1,2,3 and
                ' 1,3,0 pass and 1,2,2 fails.
                If g1 > 0 And k1 > 0 And m1 > 0 Then
                    s11 = s11 & " and ((code_g_h_a =" & g1 & " and code_k_h_a >" & k1 & ") " & _
                                   "OR (code_g_h_a =" & g1 & " and " & _
                                   "code_k_h_a=" & k1 & " and " & _
                                   "code_m_h_a >=" & m1 & ") " & _
                                   " or   (code_g_h_a >" & g1 & "))"
                Else
                    ' Two levels: >= on (g, k). A group code alone, with k1 at zero, adds no lower
                    ' bound.
                    If g1 > 0 And k1 > 0 Then
                        s11 = s11 & " and ((code_g_h_a =" & g1 & " and code_k_h_a >=" & k1 & ")  or  (code_g_h_a >" & g1 & "))"
                    Else
                        s11 = s11 & ""
                    End If
                End If
            End If
        End If

        ' Upper bound, the mirror of the lower bound above, with < and <= in place of > and >=;
        ' together the two select codes between both keys inclusive. Example with g2=1, k2=2,
        ' m2=3, tr2=4, tr22=5: 1,2,3,4,5 passes and 1,2,3,4,6 fails.
        If k2 > 0 And m2 > 0 And tr2 > 0 And tr22 > 0 Then
            s11 = s11 & " and ((code_g_h_a =" & g2 & " and code_k_h_a <" & k2 & ") " & _
                                            "or  (code_g_h_a <" & g2 & ") " & _
                                            "or (code_g_h_a =" & g2 & " and code_k_h_a =" & k2 & " and code_m_h_a = " & m2 & " and code_t_h_a < " & tr2 & " )" & _
                                            "or (code_g_h_a =" & g2 & " and code_k_h_a =" & k2 & " and code_m_h_a < " & m2 & "  )or (code_g_h_a =" & g2 & " and code_k_h_a =" & k2 & " and code_m_h_a = " & m2 & " and code_t_h_a = " & tr2 & " and code_t2_h_a <= " & tr22 & ")) "
        Else
            ' Four-level upper bound: lexicographic <= on (g, k, m, t).
            If g2 > 0 And k2 > 0 And m2 > 0 And tr2 > 0 Then
                s11 = s11 & " and ((code_g_h_a =" & g2 & " and code_k_h_a <" & k2 & ") " & _
                                                "OR (code_g_h_a =" & g2 & " and code_k_h_a=" & k2 & " and code_m_h_a <" & m2 & ") " & _
                                                "OR   (code_g_h_a =" & g2 & " and code_k_h_a=" & k2 & " and code_m_h_a =" & m2 & " and code_t_h_a <=" & tr2 & " ) " & _
                                                  "OR (code_g_h_a <" & g2 & "))"
            Else
                ' Three-level upper bound: <= on (g, k, m).
                If g2 > 0 And k2 > 0 And m2 > 0 Then
                    s11 = s11 & " and ((code_g_h_a =" & g2 & " and code_k_h_a <" & k2 & ") " & _
                                   "OR (code_g_h_a =" & g2 & " and code_k_h_a=" & k2 & " and code_m_h_a <=" & m2 & ") " & _
                                   "or  (code_g_h_a <" & g2 & "))"
                Else
                    ' Two-level upper bound: <= on (g, k). Without k2 no upper bound is added.
                    If g2 > 0 And k2 > 0 Then
                        s11 = s11 & " and ((code_g_h_a =" & g2 & " and code_k_h_a <=" & k2 & ") " & _
                                           "or  (code_g_h_a <" & g2 & "))"
                    Else
                        s11 = s11 & ""
                    End If
                End If
            End If
        End If

        ' Second code pair (gv, zv). Val turns gv1 and zv1 into numbers, and text that does not
        ' start with digits gives 0, so an empty value switches the bound off. With both set this
        ' is a >= on (gv, zv): for gv1=3 and zv1=10, a row 3,12 passes, 3,8 fails, and any gv
        ' above 3 passes.
        If Val(gv1) > 0 And Val(zv1) > 0 Then
            s11 = s11 & " and ((code_gv_h_a =" & Val(gv1) & " and code_zv_h_a >=" & Val(zv1) & ") " & _
                    "or  code_gv_h_a >" & Val(gv1) & ")  "
        Else
            ' Only gv1 set: a plain lower bound on code_gv_h_a.
            If Val(gv1) > 0 Then
                s11 = s11 & " and ( code_gv_h_a >=" & Val(gv1) & ") "
            Else
                s11 = s11 & ""
            End If
        End If

        ' Upper bound on (gv, zv), the mirror of the block above: for gv2=3 and zv2=10, a row 3,8
        ' passes and 3,12 fails.
        If Val(gv2) > 0 And Val(zv2) > 0 Then
            s11 = s11 & " and ((code_gv_h_a =" & Val(gv2) & " and code_zv_h_a <=" & Val(zv2) & ") " & _
                    "or  code_gv_h_a <" & Val(gv2) & ")  "
        Else
            If Val(gv2) > 0 Then
                s11 = s11 & " and ( code_gv_h_a<=" & Val(gv2) & ") "
            Else
                s11 = s11 & ""
            End If
        End If

        ' The same four bound blocks, repeated for the _t_a code columns into s22 from the same
        ' inputs, so both sets of columns are tested against one range.
        If k1 > 0 And m1 > 0 And tr1 > 0 And tr12 > 0 Then
            s22 = s22 & " and ((code_g_t_a =" & g1 & " and code_k_t_a >" & k1 & ") " & _
                                               "or  (code_g_t_a >" & g1 & ") " & _
                                               "or (code_g_t_a =" & g1 & " and code_k_t_a =" & k1 & " and code_m_t_a = " & m1 & " and code_t_t_a > " & tr1 & " ) " & _
                                               "or (code_g_t_a =" & g1 & " and code_k_t_a =" & k1 & " and code_m_t_a > " & m1 & "  )or (code_g_t_a =" & g1 & " and code_k_t_a =" & k1 & " and code_m_t_a = " & m1 & " and code_t_t_a = " & tr1 & " and code_t2_t_a >= " & tr12 & " )  ) "
        Else
            If g1 > 0 And k1 > 0 And m1 > 0 And tr1 > 0 Then
                s22 = s22 & " and ((code_g_t_a =" & g1 & " and code_k_t_a >" & k1 & ") " & _
                                                    "OR (code_g_t_a =" & g1 & " and " & _
                                                    "code_k_t_a=" & k1 & " and " & _
                                                    "code_m_t_a >" & m1 & ") " & _
                                                    " OR " & _
                                                    "(code_g_t_a =" & g1 & " and " & _
                                                    "code_k_t_a=" & k1 & " and " & _
                                                    "code_m_t_a =" & m1 & " and " & _
                                                    "code_t_t_a >=" & tr1 & " ) " & _
                                                     "OR  (code_g_t_a >" & g1 & "))"
            Else
                If g1 > 0 And k1 > 0 And m1 > 0 Then
                    s22 = s22 & " and ((code_g_t_a =" & g1 & " and code_k_t_a >" & k1 & ") " & _
                                   "OR (code_g_t_a =" & g1 & " and " & _
                                   "code_k_t_a=" & k1 & " and " & _
                                   "code_m_t_a >=" & m1 & ") " & _
                                   " or   (code_g_t_a >" & g1 & "))"
                Else
                    If g1 > 0 And k1 > 0 Then
                        s22 = s22 & " and ((code_g_t_a =" & g1 & " and code_k_t_a >=" & k1 & ")  or  (code_g_t_a >" & g1 & "))"
                    Else
                        s22 = s22 & ""
                    End If
                End If
            End If
        End If

        If k2 > 0 And m2 > 0 And tr2 > 0 And tr22 > 0 Then
            s22 = s22 & " and ((code_g_t_a =" & g2 & " and code_k_t_a <" & k2 & ") " & _
                                            "or  (code_g_t_a <" & g2 & ") " & _
                                            "or (code_g_t_a =" & g2 & " and code_k_t_a =" & k2 & " and code_m_t_a = " & m2 & " and code_t_t_a < " & tr2 & " )" & _
                                            "or (code_g_t_a =" & g2 & " and code_k_t_a =" & k2 & " and code_m_t_a < " & m2 & "  )or (code_g_t_a =" & g2 & " and code_k_t_a =" & k2 & " and code_m_t_a = " & m2 & " and code_t_t_a = " & tr2 & " and code_t2_t_a <= " & tr22 & ")) "
        Else
            If g2 > 0 And k2 > 0 And m2 > 0 And tr2 > 0 Then
                s22 = s22 & " and ((code_g_t_a =" & g2 & " and code_k_t_a <" & k2 & ") " & _
                                                "OR (code_g_t_a =" & g2 & " and code_k_t_a=" & k2 & " and code_m_t_a <" & m2 & ") " & _
                                                "OR   (code_g_t_a =" & g2 & " and code_k_t_a=" & k2 & " and code_m_t_a =" & m2 & " and code_t_t_a <=" & tr2 & " ) " & _
                                                  "OR (code_g_t_a <" & g2 & "))"
            Else
                If g2 > 0 And k2 > 0 And m2 > 0 Then
                    s22 = s22 & " and ((code_g_t_a =" & g2 & " and code_k_t_a <" & k2 & ") " & _
                                   "OR (code_g_t_a =" & g2 & " and code_k_t_a=" & k2 & " and code_m_t_a <=" & m2 & ") " & _
                                   "or  (code_g_t_a <" & g2 & "))"
                Else
                    If g2 > 0 And k2 > 0 Then
                        s22 = s22 & " and ((code_g_t_a =" & g2 & " and code_k_t_a <=" & k2 & ") " & _
                                           "or  (code_g_t_a <" & g2 & "))"
                    Else
                        s22 = s22 & ""
                    End If
                End If
            End If
        End If

        ' The gv/zv bounds for the _t_a columns, again from the same gv1, zv1, gv2 and zv2 values.
        If Val(gv1) > 0 And Val(zv1) > 0 Then
            s22 = s22 & " and ((code_gv_t_a =" & Val(gv1) & " and code_zv_t_a >=" & Val(zv1) & ") " & _
                    "or  code_gv_t_a >" & Val(gv1) & ")  "
        Else
            If Val(gv1) > 0 Then
                s22 = s22 & " and ( code_gv_t_a >=" & Val(gv1) & ") "
            Else
                s22 = s22 & ""
            End If
        End If

        If Val(gv2) > 0 And Val(zv2) > 0 Then
            s22 = s22 & " and ((code_gv_t_a =" & Val(gv2) & " and code_zv_t_a <=" & Val(zv2) & ") " & _
                    "or  code_gv_t_a <" & Val(gv2) & ")  "
        Else
            If Val(gv2) > 0 Then
                s22 = s22 & " and ( code_gv_t_a<=" & Val(gv2) & ") "
            Else
                s22 = s22 & ""
            End If
        End If

        ' Mid from position 5 drops the leading " and" of each string (the fifth character is the
        ' space after "and", which is kept), so that both groups can be joined with OR inside one
        ' clause. Example: s11 = " and (A)" and s22 = " and (B)" give " and (( (A)) or ( (B)))".
        If s22 <> "" And s11 <> "" Then
            s22 = " and ((" & Mid(s11, 5, Len(s11)) & ") or (" & Mid(s22, 5, Len(s22)) & "))"
        Else
            ' When only one side has clauses it is used alone: s11 is copied over, or s22 is kept
            ' as it is. When both are empty, s22 stays empty and nothing is added to shart.
            If s11 <> "" Then
                s22 = s11
            End If
        End If

        ' The merged code range joins the main condition string.
        shart = shart & s22


        ' The same lower and upper bound scheme for the income code columns (gd, kd, md, td,
        ' td12), built into shart_daramad, which was cleared at the start. For gd1=2, kd1=1,
        ' md1=0, the two-level branch applies and gives code_k_daramad >= 1 within group 2 or any
        ' group above 2.
        If kd1 > 0 And md1 > 0 And td1 > 0 And td12 > 0 Then
            shart_daramad = shart_daramad & " and ((code_g_daramad =" & gd1 & " and code_k_daramad >" & kd1 & ") " & _
                                               "or  (code_g_daramad >" & gd1 & ") " & _
                                               "or (code_g_daramad =" & gd1 & " and code_k_daramad =" & kd1 & " and code_m_daramad = " & md1 & " and code_t_daramad > " & td1 & " ) " & _
                                               "or (code_g_daramad =" & gd1 & " and code_k_daramad =" & kd1 & " and code_m_daramad > " & md1 & "  )or (code_g_daramad =" & gd1 & " and code_k_daramad =" & kd1 & " and code_m_daramad = " & md1 & " and code_t_daramad = " & td1 & " and code_t2_daramad >= " & td12 & " )  ) "
        Else
            If gd1 > 0 And kd1 > 0 And md1 > 0 And td1 > 0 Then
                shart_daramad = shart_daramad & " and ((code_g_daramad =" & gd1 & " and code_k_daramad >" & kd1 & ") " & _
                                                    "OR (code_g_daramad =" & gd1 & " and " & _
                                                    "code_k_daramad=" & kd1 & " and " & _
                                                    "code_m_daramad >" & md1 & ") " & _
                                                    " OR " & _
                                                    "(code_g_daramad =" & gd1 & " and " & _
                                                    "code_k_daramad=" & kd1 & " and " & _
                                                    "code_m_daramad =" & md1 & " and " & _
                                                    "code_t_daramad >=" & td1 & " ) " & _
                                                     "OR  (code_g_daramad >" & gd1 & "))"
            Else
                If gd1 > 0 And kd1 > 0 And md1 > 0 Then
                    shart_daramad = shart_daramad & " and ((code_g_daramad =" & gd1 & " and code_k_daramad >" & kd1 & ") " & _
                                   "OR (code_g_daramad =" & gd1 & " and " & _
                                   "code_k_daramad=" & kd1 & " and " & _
                                   "code_m_daramad >=" & md1 & ") " & _
                                   " or   (code_g_daramad >" & gd1 & "))"
                Else
                    If gd1 > 0 And kd1 > 0 Then
                        shart_daramad = shart_daramad & " and ((code_g_daramad =" & gd1 & " and code_k_daramad >=" & kd1 & ")  or  (code_g_daramad >" & gd1 & "))"
                    Else
                        shart_daramad = shart_daramad & ""
                    End If
                End If
            End If
        End If

        ' Upper bound for the income code columns, the mirror of the block above.
        If kd2 > 0 And md2 > 0 And td2 > 0 And td22 > 0 Then
            shart_daramad = shart_daramad & " and ((code_g_daramad =" & gd2 & " and code_k_daramad <" & kd2 & ") " & _
                                            "or  (code_g_daramad <" & gd2 & ") " & _
                                            "or (code_g_daramad =" & gd2 & " and code_k_daramad =" & kd2 & " and code_m_daramad = " & md2 & " and code_t_daramad < " & td2 & " )" & _
                                            "or (code_g_daramad =" & gd2 & " and code_k_daramad =" & kd2 & " and code_m_daramad < " & md2 & "  )or (code_g_daramad =" & gd2 & " and code_k_daramad =" & kd2 & " and code_m_daramad = " & md2 & " and code_t_daramad = " & td2 & " and code_t2_daramad <= " & td22 & ")) "
        Else
            If gd2 > 0 And kd2 > 0 And md2 > 0 And td2 > 0 Then
                shart_daramad = shart_daramad & " and ((code_g_daramad =" & gd2 & " and code_k_daramad <" & kd2 & ") " & _
                                                "OR (code_g_daramad =" & gd2 & " and code_k_daramad=" & kd2 & " and code_m_daramad <" & md2 & ") " & _
                                                "OR   (code_g_daramad =" & gd2 & " and code_k_daramad=" & kd2 & " and code_m_daramad =" & md2 & " and code_t_daramad <=" & td2 & " ) " & _
                                                  "OR (code_g_daramad <" & gd2 & "))"
            Else
                If gd2 > 0 And kd2 > 0 And md2 > 0 Then
                    shart_daramad = shart_daramad & " and ((code_g_daramad =" & gd2 & " and code_k_daramad <" & kd2 & ") " & _
                                   "OR (code_g_daramad =" & gd2 & " and code_k_daramad=" & kd2 & " and code_m_daramad <=" & md2 & ") " & _
                                   "or  (code_g_daramad <" & gd2 & "))"
                Else
                    If gd2 > 0 And kd2 > 0 Then
                        shart_daramad = shart_daramad & " and ((code_g_daramad =" & gd2 & " and code_k_daramad <=" & kd2 & ") " & _
                                           "or  (code_g_daramad <" & gd2 & "))"
                    Else
                        shart_daramad = shart_daramad & ""
                    End If
                End If
            End If
        End If

        ' The gvd/zvd pair filters code_gv_daramad and code_zv_daramad directly in shart, not in
        ' shart_daramad, using the same >= logic as the gv/zv bounds.
        If Val(gvd1) > 0 And Val(zvd1) > 0 Then
            shart = shart & " and ((code_gv_daramad =" & Val(gvd1) & " and code_zv_daramad >=" & Val(zvd1) & ") " & _
                    "or  code_gv_daramad >" & Val(gvd1) & ")  "
        Else
            If Val(gvd1) > 0 Then
                shart = shart & " and ( code_gv_daramad >=" & Val(gvd1) & ") "
            Else
                shart = shart & ""
            End If
        End If

        ' Upper gvd/zvd bound, also added to shart.
        If Val(gvd2) > 0 And Val(zvd2) > 0 Then
            shart = shart & " and ((code_gv_daramad =" & Val(gvd2) & " and code_zv_daramad <=" & Val(zvd2) & ") " & _
                    "or  code_gv_daramad <" & Val(gvd2) & ")  "
        Else
            If Val(gvd2) > 0 Then
                shart = shart & " and ( code_gv_daramad<=" & Val(gvd2) & ") "
            Else
                shart = shart & ""
            End If
        End If

        ' Amount range on mablag_chek_daramad, written as >= and <= and so inclusive like BETWEEN;
        ' the same CDec rule holds, so t58 and t59 must be numeric.
        If CDec(Replace(t58.Text, ",", "")) > 0 And CDec(Replace(t59.Text, ",", "")) > 0 Then
            shart = shart & " and ( mablag_chek_daramad >='" & CDec(Replace(t58.Text, ",", "")) & "'  and  mablag_chek_daramad <='" & CDec(Replace(t59.Text, ",", "")) & "') "
        End If

        ' Bank code ranges on the bankr columns, built into shart_bank with the same nested choice
        ' of depth. The gb1 through tb22 values are kept outside this method.
        If kb1 > 0 And mb1 > 0 And tb1 > 0 And tb12 > 0 Then
            shart_bank = shart_bank & " and ((code_g_bankr =" & gb1 & " and code_k_bankr >" & kb1 & ") " & _
                                               "or  (code_g_bankr >" & gb1 & ") " & _
                                               "or (code_g_bankr =" & gb1 & " and code_k_bankr =" & kb1 & " and code_m_bankr = " & mb1 & " and code_t_bankr > " & tb1 & " ) " & _
                                               "or (code_g_bankr =" & gb1 & " and code_k_bankr =" & kb1 & " and code_m_bankr > " & mb1 & "  )or (code_g_bankr =" & gb1 & " and code_k_bankr =" & kb1 & " and code_m_bankr = " & mb1 & " and code_t_bankr = " & tb1 & " and code_t2_bankr >= " & tb12 & " )  ) "
        Else
            If gb1 > 0 And kb1 > 0 And mb1 > 0 And tb1 > 0 Then
                shart_bank = shart_bank & " and ((code_g_bankr =" & gb1 & " and code_k_bankr >" & kb1 & ") " & _
                                                    "OR (code_g_bankr =" & gb1 & " and " & _
                                                    "code_k_bankr=" & kb1 & " and " & _
                                                    "code_m_bankr >" & mb1 & ") " & _
                                                    " OR " & _
                                                    "(code_g_bankr =" & gb1 & " and " & _
                                                    "code_k_bankr=" & kb1 & " and " & _
                                                    "code_m_bankr =" & mb1 & " and " & _
                                                    "code_t_bankr >=" & tb1 & " ) " & _
                                                     "OR  (code_g_bankr >" & gb1 & "))"
            Else
                If gb1 > 0 And kb1 > 0 And mb1 > 0 Then
                    shart_bank = shart_bank & " and ((code_g_bankr =" & gb1 & " and code_k_bankr >" & kb1 & ") " & _
                                   "OR (code_g_bankr =" & gb1 & " and " & _
                                   "code_k_bankr=" & kb1 & " and " & _
                                   "code_m_bankr >=" & mb1 & ") " & _
                                   " or   (code_g_bankr >" & gb1 & "))"
                Else
                    If gb1 > 0 And kb1 > 0 Then
                        shart_bank = shart_bank & " and ((code_g_bankr =" & gb1 & " and code_k_bankr >=" & kb1 & ")  or  (code_g_bankr >" & gb1 & "))"
                    Else
                        shart_bank = shart_bank & ""
                    End If
                End If
            End If
        End If

        ' Upper bound for the bankr columns.
        If kb2 > 0 And mb2 > 0 And tb2 > 0 And tb22 > 0 Then
            shart_bank = shart_bank & " and ((code_g_bankr =" & gb2 & " and code_k_bankr <" & kb2 & ") " & _
                                            "or  (code_g_bankr <" & gb2 & ") " & _
                                            "or (code_g_bankr =" & gb2 & " and code_k_bankr =" & kb2 & " and code_m_bankr = " & mb2 & " and code_t_bankr < " & tb2 & " )" & _
                                            "or (code_g_bankr =" & gb2 & " and code_k_bankr =" & kb2 & " and code_m_bankr < " & mb2 & "  )or (code_g_bankr =" & gb2 & " and code_k_bankr =" & kb2 & " and code_m_bankr = " & mb2 & " and code_t_bankr = " & tb2 & " and code_t2_bankr <= " & tb22 & ")) "
        Else
            If gb2 > 0 And kb2 > 0 And mb2 > 0 And tb2 > 0 Then
                shart_bank = shart_bank & " and ((code_g_bankr =" & gb2 & " and code_k_bankr <" & kb2 & ") " & _
                                                "OR (code_g_bankr =" & gb2 & " and code_k_bankr=" & kb2 & " and code_m_bankr <" & mb2 & ") " & _
                                                "OR   (code_g_bankr =" & gb2 & " and code_k_bankr=" & kb2 & " and code_m_bankr =" & mb2 & " and code_t_bankr <=" & tb2 & " ) " & _
                                                  "OR (code_g_bankr <" & gb2 & "))"
            Else
                If gb2 > 0 And kb2 > 0 And mb2 > 0 Then
                    shart_bank = shart_bank & " and ((code_g_bankr =" & gb2 & " and code_k_bankr <" & kb2 & ") " & _
                                   "OR (code_g_bankr =" & gb2 & " and code_k_bankr=" & kb2 & " and code_m_bankr <=" & mb2 & ") " & _
                                   "or  (code_g_bankr <" & gb2 & "))"
                Else
                    If gb2 > 0 And kb2 > 0 Then
                        shart_bank = shart_bank & " and ((code_g_bankr =" & gb2 & " and code_k_bankr <=" & kb2 & ") " & _
                                           "or  (code_g_bankr <" & gb2 & "))"
                    Else
                        shart_bank = shart_bank & ""
                    End If
                End If
            End If
        End If




        ' The income bounds again, this time on the _r columns, into shart_daramad1, from the same
        ' gd1 through td22 values.
        If kd1 > 0 And md1 > 0 And td1 > 0 And td12 > 0 Then
            shart_daramad1 = shart_daramad1 & " and ((code_g_daramad_r =" & gd1 & " and code_k_daramad_r >" & kd1 & ") " & _
                                               "or  (code_g_daramad_r >" & gd1 & ") " & _
                                               "or (code_g_daramad_r =" & gd1 & " and code_k_daramad_r =" & kd1 & " and code_m_daramad_r = " & md1 & " and code_t_daramad_r > " & td1 & " ) " & _
                                               "or (code_g_daramad_r =" & gd1 & " and code_k_daramad_r =" & kd1 & " and code_m_daramad_r > " & md1 & "  )or (code_g_daramad_r =" & gd1 & " and code_k_daramad_r =" & kd1 & " and code_m_daramad_r = " & md1 & " and code_t_daramad_r = " & td1 & " and code_t2_daramad_r >= " & td12 & " )  ) "
        Else
            If gd1 > 0 And kd1 > 0 And md1 > 0 And td1 > 0 Then
                shart_daramad1 = shart_daramad1 & " and ((code_g_daramad_r =" & gd1 & " and code_k_daramad_r >" & kd1 & ") " & _
                                                    "OR (code_g_daramad_r =" & gd1 & " and " & _
                                                    "code_k_daramad_r=" & kd1 & " and " & _
                                                    "code_m_daramad_r >" & md1 & ") " & _
                                                    " OR " & _
                                                    "(code_g_daramad_r =" & gd1 & " and " & _
                                                    "code_k_daramad_r=" & kd1 & " and " & _
                                                    "code_m_daramad_r =" & md1 & " and " & _
                                                    "code_t_daramad_r >=" & td1 & " ) " & _
                                                     "OR  (code_g_daramad_r >" & gd1 & "))"
            Else
                If gd1 > 0 And kd1 > 0 And md1 > 0 Then
                    shart_daramad1 = shart_daramad1 & " and ((code_g_daramad_r =" & gd1 & " and code_k_daramad_r >" & kd1 & ") " & _
                                   "OR (code_g_daramad_r =" & gd1 & " and " & _
                                   "code_k_daramad_r=" & kd1 & " and " & _
                                   "code_m_daramad_r >=" & md1 & ") " & _
                                   " or   (code_g_daramad_r >" & gd1 & "))"
                Else
                    If gd1 > 0 And kd1 > 0 Then
                        shart_daramad1 = shart_daramad1 & " and ((code_g_daramad_r =" & gd1 & " and code_k_daramad_r >=" & kd1 & ")  or  (code_g_daramad_r >" & gd1 & "))"
                    Else
                        shart_daramad1 = shart_daramad1 & ""
                    End If
                End If
            End If
        End If

        ' Upper bound for the _r income columns.
        If kd2 > 0 And md2 > 0 And td2 > 0 And td22 > 0 Then
            shart_daramad1 = shart_daramad1 & " and ((code_g_daramad_r =" & gd2 & " and code_k_daramad_r <" & kd2 & ") " & _
                                            "or  (code_g_daramad_r <" & gd2 & ") " & _
                                            "or (code_g_daramad_r =" & gd2 & " and code_k_daramad_r =" & kd2 & " and code_m_daramad_r = " & md2 & " and code_t_daramad_r < " & td2 & " )" & _
                                            "or (code_g_daramad_r =" & gd2 & " and code_k_daramad_r =" & kd2 & " and code_m_daramad_r < " & md2 & "  )or (code_g_daramad_r =" & gd2 & " and code_k_daramad_r =" & kd2 & " and code_m_daramad_r = " & md2 & " and code_t_daramad_r = " & td2 & " and code_t2_daramad_r <= " & td22 & ")) "
        Else
            If gd2 > 0 And kd2 > 0 And md2 > 0 And td2 > 0 Then
                shart_daramad1 = shart_daramad1 & " and ((code_g_daramad_r =" & gd2 & " and code_k_daramad_r <" & kd2 & ") " & _
                                                "OR (code_g_daramad_r =" & gd2 & " and code_k_daramad_r=" & kd2 & " and code_m_daramad_r <" & md2 & ") " & _
                                                "OR   (code_g_daramad_r =" & gd2 & " and code_k_daramad_r=" & kd2 & " and code_m_daramad_r =" & md2 & " and code_t_daramad_r <=" & td2 & " ) " & _
                                                  "OR (code_g_daramad_r <" & gd2 & "))"
            Else
                If gd2 > 0 And kd2 > 0 And md2 > 0 Then
                    shart_daramad1 = shart_daramad1 & " and ((code_g_daramad_r =" & gd2 & " and code_k_daramad_r <" & kd2 & ") " & _
                                   "OR (code_g_daramad_r =" & gd2 & " and code_k_daramad_r=" & kd2 & " and code_m_daramad_r <=" & md2 & ") " & _
                                   "or  (code_g_daramad_r <" & gd2 & "))"
                Else
                    If gd2 > 0 And kd2 > 0 Then
                        shart_daramad1 = shart_daramad1 & " and ((code_g_daramad_r =" & gd2 & " and code_k_daramad_r <=" & kd2 & ") " & _
                                           "or  (code_g_daramad_r <" & gd2 & "))"
                    Else
                        shart_daramad1 = shart_daramad1 & ""
                    End If
                End If
            End If
        End If

        If Val(gvd1) > 0 And Val(zvd1) > 0 Then
            s11 = s11 & " and ((code_gv_daramad =" & Val(gvd1) & " and code_zv_daramad >=" & Val(zvd1) & ") " & _
                    "or  code_gv_daramad >" & Val(gvd1) & ")  "
        Else
            If Val(gvd1) > 0 Then
                s11 = s11 & " and ( code_gv_daramad >=" & Val(gvd1) & ") "
            Else
                s11 = s11 & ""
            End If
        End If

        If Val(gvd2) > 0 And Val(zvd2) > 0 Then
            s11 = s11 & " and ((code_gv_daramad =" & Val(gvd2) & " and code_zv_daramad <=" & Val(zvd2) & ") " & _
                    "or  code_gv_daramad <" & Val(gvd2) & ")  "
        Else
            If Val(gvd2) > 0 Then
                s11 = s11 & " and ( code_gv_daramad<=" & Val(gvd2) & ") "
            Else
                s11 = s11 & ""
            End If
        End If


        ' The bank bounds once more, on the code_*_bank columns, into shart_bank1, from the same
        ' gb1 through tb22 values.
        If kb1 > 0 And mb1 > 0 And tb1 > 0 And tb12 > 0 Then
            shart_bank1 = shart_bank1 & " and ((code_g_bank =" & gb1 & " and code_k_bank >" & kb1 & ") " & _
                                               "or  (code_g_bank >" & gb1 & ") " & _
                                               "or (code_g_bank =" & gb1 & " and code_k_bank =" & kb1 & " and code_m_bank = " & mb1 & " and code_t_bank > " & tb1 & " ) " & _
                                               "or (code_g_bank =" & gb1 & " and code_k_bank =" & kb1 & " and code_m_bank > " & mb1 & "  )or (code_g_bank =" & gb1 & " and code_k_bank =" & kb1 & " and code_m_bank = " & mb1 & " and code_t_bank = " & tb1 & " and code_t2_bank >= " & tb12 & " )  ) "
        Else
            If gb1 > 0 And kb1 > 0 And mb1 > 0 And tb1 > 0 Then
                shart_bank1 = shart_bank1 & " and ((code_g_bank =" & gb1 & " and code_k_bank >" & kb1 & ") " & _
                                                    "OR (code_g_bank =" & gb1 & " and " & _
                                                    "code_k_bank=" & kb1 & " and " & _
                                                    "code_m_bank >" & mb1 & ") " & _
                                                    " OR " & _
                                                    "(code_g_bank =" & gb1 & " and " & _
                                                    "code_k_bank=" & kb1 & " and " & _
                                                    "code_m_bank =" & mb1 & " and " & _
                                                    "code_t_bank >=" & tb1 & " ) " & _
                                                     "OR  (code_g_bank >" & gb1 & "))"
            Else
                If gb1 > 0 And kb1 > 0 And mb1 > 0 Then
                    shart_bank1 = shart_bank1 & " and ((code_g_bank =" & gb1 & " and code_k_bank >" & kb1 & ") " & _
                                   "OR (code_g_bank =" & gb1 & " and " & _
                                   "code_k_bank=" & kb1 & " and " & _
                                   "code_m_bank >=" & mb1 & ") " & _
                                   " or   (code_g_bank >" & gb1 & "))"
                Else
                    If gb1 > 0 And kb1 > 0 Then
                        shart_bank1 = shart_bank1 & " and ((code_g_bank =" & gb1 & " and code_k_bank >=" & kb1 & ")  or  (code_g_bank >" & gb1 & "))"
                    Else
                        shart_bank1 = shart_bank1 & ""
                    End If
                End If
            End If
        End If

        ' Upper bound for the code_*_bank columns.
        If kb2 > 0 And mb2 > 0 And tb2 > 0 And tb22 > 0 Then
            shart_bank1 = shart_bank1 & " and ((code_g_bank =" & gb2 & " and code_k_bank <" & kb2 & ") " & _
                                            "or  (code_g_bank <" & gb2 & ") " & _
                                            "or (code_g_bank =" & gb2 & " and code_k_bank =" & kb2 & " and code_m_bank = " & mb2 & " and code_t_bank < " & tb2 & " )" & _
                                            "or (code_g_bank =" & gb2 & " and code_k_bank =" & kb2 & " and code_m_bank < " & mb2 & "  )or (code_g_bank =" & gb2 & " and code_k_bank =" & kb2 & " and code_m_bank = " & mb2 & " and code_t_bank = " & tb2 & " and code_t2_bank <= " & tb22 & ")) "
        Else
            If gb2 > 0 And kb2 > 0 And mb2 > 0 And tb2 > 0 Then
                shart_bank1 = shart_bank1 & " and ((code_g_bank =" & gb2 & " and code_k_bank <" & kb2 & ") " & _
                                                "OR (code_g_bank =" & gb2 & " and code_k_bank=" & kb2 & " and code_m_bank <" & mb2 & ") " & _
                                                "OR   (code_g_bank =" & gb2 & " and code_k_bank=" & kb2 & " and code_m_bank =" & mb2 & " and code_t_bank <=" & tb2 & " ) " & _
                                                  "OR (code_g_bank <" & gb2 & "))"
            Else
                If gb2 > 0 And kb2 > 0 And mb2 > 0 Then
                    shart_bank1 = shart_bank1 & " and ((code_g_bank =" & gb2 & " and code_k_bank <" & kb2 & ") " & _
                                   "OR (code_g_bank =" & gb2 & " and code_k_bank=" & kb2 & " and code_m_bank <=" & mb2 & ") " & _
                                   "or  (code_g_bank <" & gb2 & "))"
                Else
                    If gb2 > 0 And kb2 > 0 Then
                        shart_bank1 = shart_bank1 & " and ((code_g_bank =" & gb2 & " and code_k_bank <=" & kb2 & ") " & _
                                           "or  (code_g_bank <" & gb2 & "))"
                    Else
                        shart_bank1 = shart_bank1 & ""
                    End If
                End If
            End If
        End If
        ' From here on, paired boxes filter document number, date and code for four groups of
        ' columns (_d, _n_v, _v_b, _o). Number and code ends go through Val, so text that does not
        ' start with digits becomes 0. Example: t25 = "12" and t26 = "40" give sanad_d between
        ' '12' and '40'.
        If t25.Text <> "" And t26.Text <> "" Then
            shart = shart & " and sanad_d  between '" & Val(t25.Text) & "' and '" & Val(t26.Text) & "'"
        End If
        ' date_d takes two separate ranges, from t27/t28 and from t31/t32. When both pairs are
        ' filled, both clauses are joined with AND, so a row must fall inside both ranges.
        If IsDate(tabdil(t27.Text)) And IsDate(tabdil(t28.Text)) = True Then
            shart = shart & " and date_d  between '" & Replace(Trim(t27.Text), "'", "''") & "' and '" & Replace(Trim(t28.Text), "'", "''") & "'"
        End If
        If t29.Text <> "" And t30.Text <> "" Then
            ' Code range for the _d group, taken from t29 and t30.
            shart = shart & " and code_d  between '" & Val(t29.Text) & "' and '" & Val(t30.Text) & "'"
        End If
        If IsDate(tabdil(t31.Text)) And IsDate(tabdil(t32.Text)) = True Then
            shart = shart & " and date_d  between '" & Replace(Trim(t31.Text), "'", "''") & "' and '" & Replace(Trim(t32.Text), "'", "''") & "'"
        End If


        ' Same number, date and code pattern for the _n_v columns.
        If t33.Text <> "" And t34.Text <> "" Then
            shart = shart & " and sanad_n_v  between '" & Val(t33.Text) & "' and '" & Val(t34.Text) & "'"
        End If
        ' date_n_v likewise takes two ranges, t35/t36 and t40/t41, joined with AND.
        If IsDate(tabdil(t35.Text)) And IsDate(tabdil(t36.Text)) = True Then
            shart = shart & " and date_n_v  between '" & Replace(Trim(t35.Text), "'", "''") & "' and '" & Replace(Trim(t36.Text), "'", "''") & "'"
        End If
        If t37.Text <> "" And t39.Text <> "" Then
            ' The code_n_v range pairs t37 with t39.
            shart = shart & " and code_n_v  between '" & Val(t37.Text) & "' and '" & Val(t39.Text) & "'"
        End If
        If IsDate(tabdil(t40.Text)) And IsDate(tabdil(t41.Text)) = True Then
            shart = shart & " and date_n_v  between '" & Replace(Trim(t40.Text), "'", "''") & "' and '" & Replace(Trim(t41.Text), "'", "''") & "'"
        End If
        ' Same pattern for the _v_b columns; date_v_b also takes two ranges, t44/t45 and t48/t49.
        If t42.Text <> "" And t43.Text <> "" Then
            shart = shart & " and sanad_v_b  between '" & Val(t42.Text) & "' and '" & Val(t43.Text) & "'"
        End If

        If IsDate(tabdil(t44.Text)) And IsDate(tabdil(t45.Text)) = True Then
            shart = shart & " and date_v_b  between '" & Replace(Trim(t44.Text), "'", "''") & "' and '" & Replace(Trim(t45.Text), "'", "''") & "'"
        End If
        If t46.Text <> "" And t47.Text <> "" Then
            shart = shart & " and code_v_b  between '" & Val(t46.Text) & "' and '" & Val(t47.Text) & "'"
        End If


        If IsDate(tabdil(t48.Text)) And IsDate(tabdil(t49.Text)) = True Then
            shart = shart & " and date_v_b  between '" & Replace(Trim(t48.Text), "'", "''") & "' and '" & Replace(Trim(t49.Text), "'", "''") & "'"
        End If

        ' Same pattern for the _o columns, with date_o ranges from t52/t53 and t56/t57.
        If t50.Text <> "" And t51.Text <> "" Then
            shart = shart & " and sanad_o  between '" & Val(t50.Text) & "' and '" & Val(t51.Text) & "'"
        End If
        If IsDate(tabdil(t52.Text)) And IsDate(tabdil(t53.Text)) = True Then
            shart = shart & " and date_o  between '" & Replace(Trim(t52.Text), "'", "''") & "' and '" & Replace(Trim(t53.Text), "'", "''") & "'"
        End If
        If t54.Text <> "" And t55.Text <> "" Then
            shart = shart & " and code_o  between '" & Val(t54.Text) & "' and '" & Val(t55.Text) & "'"
        End If
        If IsDate(tabdil(t56.Text)) And IsDate(tabdil(t57.Text)) = True Then
            shart = shart & " and date_o  between '" & Replace(Trim(t56.Text), "'", "''") & "' and '" & Replace(Trim(t57.Text), "'", "''") & "'"
        End If
        ' Partial match: the name is wrapped in % on both sides and sent as an N'' Unicode
        ' literal, then passed through toPersianSQL before it joins shart.
        If Trim(ts.Text) <> "" Then
            shart = shart & " and " & toPersianSQL(" saheb_chek like N'%" & Replace(Trim(ts.Text), "'", "''") & "%'")
        End If
        ' The list form is reloaded only when it is on screen, and only after every string above
        ' has been assembled.
        If Form_Kh_Daftar_As_Daryaftani.Visible Then


            ' Tab 0 is reloaded through dg_show1, and any other tab through dg_show.
            If Form_Kh_Daftar_As_Daryaftani.TabControl1.SelectedTabIndex = 0 Then
                Form_Kh_Daftar_As_Daryaftani.dg_show1()
            Else
                Form_Kh_Daftar_As_Daryaftani.dg_show()
            End If

        End If

        ' The filter form closes whether or not the list form was reloaded.
        Me.Close()
    End Sub
End Class
