' Builds the SQL filter text kept in shart from this form's boxes, combos and the code-range
' bounds held outside this method, then refreshes whichever of
' Form_Kh_Aval_Bank_Bargashti_Sandog1, Form_Kh_Nagd and Form_Kh_Odat is visible, and closes
' itself. Every clause begins with " and ", and the later merge steps rely on that prefix when
' they strip it with Mid. Which of those forms is visible decides which column families get
' account-code range tests and which status value c2 maps to. Each range is split into a
' lower-bound and an upper-bound clause, and the two are ANDed so both ends are inclusive. Option
' Compare Text makes the string tests in this file case-insensitive.
Option Compare Text
Imports Janus.Windows.GridEX
Partial Public Class Form_Kh_Nagd_Filter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the fields, controls and form-visibility flags feed the result, and the form closes
    ''' itself at the end, so a filter is applied once per opening of this dialog.
    ''' </summary>
    Private Sub nomayesh()
        ' shart is not declared here, so it lives beyond this call; it is cleared so that clauses
        ' from an earlier run are not carried into this one.
        shart = ""

        ' Both boxes must convert through shamsi_to_miliadi.tabdil to something IsDate accepts, or
        ' no date filter is added. The converted value only serves as a check: the between
        ' literals use the raw text of t1 and t2. Single quotes are doubled so a quote typed in a
        ' box stays inside the literal.
        If IsDate(shamsi_to_miliadi.tabdil(t1.Text)) And IsDate(shamsi_to_miliadi.tabdil(t2.Text)) Then shart = shart & " and (date_chek between '" & Replace(t1.Text, "'", "''") & "' and '" & Replace(t2.Text, "'", "''") & "') "

        ' Same two-box rule as date_chek, applied to date_d with t23 and t24; one valid box on its
        ' own adds nothing.
        If IsDate(shamsi_to_miliadi.tabdil(t23.Text)) And IsDate(shamsi_to_miliadi.tabdil(t24.Text)) Then shart = shart & " and (date_d between '" & Replace(t23.Text, "'", "''") & "' and '" & Replace(t24.Text, "'", "''") & "') "

        ' Both boxes must be non-blank after trimming, but the literal is built from the untrimmed
        ' text, so surrounding spaces end up in the compared value.
        If Trim(t21.Text) <> "" And Trim(t22.Text) <> "" Then shart = shart & " and (code_d between '" & Replace(t21.Text, "'", "''") & "' and '" & Replace(t22.Text, "'", "''") & "') "

        ' The check-number range follows the same rule: t3 and t4 must both be filled, otherwise
        ' sh_chek is not filtered.
        If Trim(t3.Text) <> "" And Trim(t4.Text) <> "" Then shart = shart & " and (sh_chek between '" & Replace(t3.Text, "'", "''") & "' and '" & Replace(t4.Text, "'", "''") & "') "
        ' Commas are stripped as thousands separators, so "1,250,000" becomes 1250000. A box that
        ' is empty, not a number or zero drops the amount filter.
        If IsNumeric(Replace(t5.Text, ",", "")) AndAlso IsNumeric(Replace(t6.Text, ",", "")) AndAlso CDec(Replace(t5.Text, ",", "")) > 0 AndAlso CDec(Replace(t6.Text, ",", "")) > 0 Then shart = shart & " and (mablag_chek between '" & CDec(Replace(t5.Text, ",", "")) & "' and '" & CDec(Replace(t6.Text, ",", "")) & "') "

        ' Exact match on sh_jari as an N'' Unicode literal. The whole clause, not just the value,
        ' goes through ClsFunction.toPersianSQL before it is appended.
        If Trim(t7.Text) <> "" Then shart = shart & " and  " & ClsFunction.toPersianSQL("(sh_jari =N'" & Replace(t7.Text, "'", "''") & "') ")
        ' Same form of exact match for name_bank_shobe; a blank t8 leaves the branch name
        ' unfiltered.
        If Trim(t8.Text) <> "" Then shart = shart & " and  " & ClsFunction.toPersianSQL("(name_bank_shobe =N'" & Replace(t8.Text, "'", "''") & "') ")

        ' Index 2 of c1 means no check-type filter. Any other index, including -1 when nothing is
        ' selected, filters noe_chek on the combo's trimmed text.
        If c1.SelectedIndex <> 2 Then shart = shart & " and ( " & ClsFunction.toPersianSQL(" noe_chek = N'" & Replace(Trim(c1.Text), "'", "''") & "' ") & ") "

        ' code_bank is set outside this method; zero or a negative value leaves the bank-branch
        ' code unfiltered.
        If code_bank > 0 Then shart = shart & " and code_bank_shobe ='" & CStr(code_bank) & "'"

        ' With c2 hidden, no status clause is added at all. Index 0 adds none in either block
        ' below.
        If c2.Visible = True And Form_Kh_Nagd.Visible = False Then
            ' Index 1 maps to the same vaziatgabi value whether or not Form_Kh_Nagd is visible;
            ' only index 2 differs between the two blocks.
            If c2.SelectedIndex = 1 Then shart = shart + " and vaziatgabi='nazdesandog' "
            If c2.SelectedIndex = 2 Then shart = shart + " and vaziatgabi='bargashti' "
        End If

        ' When Form_Kh_Nagd is shown, index 2 selects 'nazdesandogbargashti' instead of
        ' 'bargashti'.
        If c2.Visible = True And Form_Kh_Nagd.Visible = True Then
            If c2.SelectedIndex = 1 Then shart = shart + " and vaziatgabi='nazdesandog' "
            If c2.SelectedIndex = 2 Then shart = shart + " and vaziatgabi='nazdesandogbargashti' "
        End If

        '--------------------------------------------هزینه-------------------------------

        Dim shart_moeen As String = ""
        ' shart_moeen and shart_moeen_prozhe collect the same bounds tested against two different
        ' column families. They are ORed together at the end of each block, so a row passes if
        ' either family falls inside the range.
        Dim shart_moeen_prozhe As String = ""

        ' This block runs only when Form_Kh_Nagd and Form_Kh_Odat are both hidden. The bounds
        ' g1…tr22 and gv1…zv2 are then tested on the _h_a and _t_a columns.
        If Form_Kh_Nagd.Visible = False And Form_Kh_Odat.Visible = False Then

            ' Lower bound as a lexicographic test of (g, k, m, t, t2) >= (g1, k1, m1, tr1, tr12).
            ' For example, with 2,5,3,10,4: row 2,5,3,10,7 passes through the code_t2 >= term,
            ' 2,5,3,10,2 fails, 2,6,… passes through code_k > 5, and any row with g 3 passes. The
            ' first branch is chosen when k1, m1, tr1 and tr12 are all positive.
            If k1 > 0 And m1 > 0 And tr1 > 0 And tr12 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_h_a =" & (g1) & " and code_k_h_a >" & k1 & ") or  (code_g_h_a >" & g1 & ") or (code_g_h_a =" & g1 & " and code_k_h_a =" & k1 & " and code_m_h_a = " & m1 & " and code_t_h_a > " & tr1 & " ) or (code_g_h_a =" & g1 & " and code_k_h_a =" & k1 & " and code_m_h_a > " & m1 & "  )or (code_g_h_a =" & g1 & " and code_k_h_a =" & k1 & " and code_m_h_a = " & m1 & " and code_t_h_a = " & tr1 & " and code_t2_h_a >= " & tr12 & " )  ) "

            ElseIf g1 > 0 And k1 > 0 And m1 > 0 And tr1 > 0 Then
                ' Four-level version, (g, k, m, t) >= (g1, k1, m1, tr1). The last level uses >= so
                ' the bound value itself is included.
                shart_moeen = shart_moeen & " and ((code_g_h_a =" & (g1) & " and code_k_h_a >" & k1 & ") OR (code_g_h_a =" & g1 & " and code_k_h_a=" & k1 & " and code_m_h_a >" & m1 & ")  OR (code_g_h_a =" & g1 & " and code_k_h_a=" & k1 & " and code_m_h_a =" & m1 & " and code_t_h_a >=" & tr1 & " ) OR  (code_g_h_a >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 Then
                ' Three-level version; rows with the same g and k need code_m >= m1.
                shart_moeen = shart_moeen & " and ((code_g_h_a =" & (g1) & " and code_k_h_a >" & k1 & ") OR (code_g_h_a =" & g1 & " and code_k_h_a=" & k1 & " and code_m_h_a >=" & m1 & ")  or   (code_g_h_a >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 Then
                ' Two levels only. A bound needs both g1 and k1 above zero, so g1 alone adds no
                ' lower limit.
                shart_moeen = shart_moeen & " and ((code_g_h_a =" & (g1) & " and code_k_h_a >=" & k1 & ")  or  (code_g_h_a >" & g1 & "))"
            Else
                shart_moeen = shart_moeen & ""
            End If

            ' Upper bound mirrors the lower one with < and <=, giving (g, k, m, t, t2) <= (g2, k2,
            ' m2, tr2, tr22). With 4,1,2,3,9: row 4,1,2,3,9 passes, 4,1,2,3,10 fails, and any row
            ' with g 3 passes.
            If k2 > 0 And m2 > 0 And tr2 > 0 And tr22 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_h_a =" & (g2) & " and code_k_h_a <" & k2 & ") or  (code_g_h_a <" & g2 & ") or (code_g_h_a =" & g2 & " and code_k_h_a =" & k2 & " and code_m_h_a = " & m2 & " and code_t_h_a < " & tr2 & " )or (code_g_h_a =" & g2 & " and code_k_h_a =" & k2 & " and code_m_h_a < " & m2 & "  )or (code_g_h_a =" & g2 & " and code_k_h_a =" & k2 & " and code_m_h_a = " & m2 & " and code_t_h_a = " & tr2 & " and code_t2_h_a <= " & tr22 & ")) "
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 And tr2 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_h_a =" & g2 & " and code_k_h_a <" & k2 & ") OR (code_g_h_a =" & g2 & " and code_k_h_a=" & k2 & " and code_m_h_a <" & m2 & ") OR   (code_g_h_a =" & g2 & " and code_k_h_a=" & k2 & " and code_m_h_a =" & m2 & " and code_t_h_a <=" & tr2 & " ) OR (code_g_h_a <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_h_a =" & g2 & " and code_k_h_a <" & k2 & ") OR (code_g_h_a =" & g2 & " and code_k_h_a=" & k2 & " and code_m_h_a <=" & m2 & ") or  (code_g_h_a <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_h_a =" & (g2) & " and code_k_h_a <=" & k2 & ") or  (code_g_h_a <" & g2 & "))"
            Else
                shart_moeen = shart_moeen & ""
            End If

            ' Val turns a blank or non-numeric gv1 into 0, which skips the filter; zv1 is only
            ' used when gv1 is positive. With gv1 3 and zv1 7, rows with gv 3 and zv >= 7, or any
            ' gv above 3, pass.
            If Val(gv1) > 0 And Val(zv1) > 0 Then
                shart_moeen = shart_moeen & " and ((code_gv_h_a =" & Val(gv1) & " and code_zv_h_a >=" & Val(zv1) & ") or  code_gv_h_a >" & Val(gv1) & ")  "
            ElseIf Val(gv1) > 0 Then
                shart_moeen = shart_moeen & " and ( code_gv_h_a >=" & Val(gv1) & ") "
            Else
                shart_moeen = shart_moeen & ""
            End If

            ' Upper pair: gv below gv2, or gv equal to gv2 with zv <= zv2. A zv2 without gv2 is
            ' ignored.
            If Val(gv2) > 0 And Val(zv2) > 0 Then
                shart_moeen = shart_moeen & " and ((code_gv_h_a =" & Val(gv2) & " and code_zv_h_a <=" & Val(zv2) & ") or  code_gv_h_a <" & Val(gv2) & ")  "
            ElseIf Val(gv2) > 0 Then
                shart_moeen = shart_moeen & " and ( code_gv_h_a<=" & Val(gv2) & ") "
            Else
                shart_moeen = shart_moeen & ""
            End If

            '--------------------------- tafsil moeen prozhe  -----------------------------

            If k1 > 0 And m1 > 0 And tr1 > 0 And tr12 > 0 Then
                ' The same g1…tr22 bounds are rebuilt against the _t_a columns, so one entered
                ' range tests both column families.
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_t_a =" & (g1) & " and code_k_t_a >" & k1 & ") or  (code_g_t_a >" & g1 & ") or (code_g_t_a =" & g1 & " and code_k_t_a =" & k1 & " and code_m_t_a = " & m1 & " and code_t_t_a > " & tr1 & " ) or (code_g_t_a =" & g1 & " and code_k_t_a =" & k1 & " and code_m_t_a > " & m1 & "  )or (code_g_t_a =" & g1 & " and code_k_t_a =" & k1 & " and code_m_t_a = " & m1 & " and code_t_t_a = " & tr1 & " and code_t2_t_a >= " & tr12 & " )  ) "
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 And tr1 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_t_a =" & (g1) & " and code_k_t_a >" & k1 & ") OR (code_g_t_a =" & g1 & " and code_k_t_a=" & k1 & " and code_m_t_a >" & m1 & ")  OR (code_g_t_a =" & g1 & " and code_k_t_a=" & k1 & " and code_m_t_a =" & m1 & " and code_t_t_a >=" & tr1 & " ) OR  (code_g_t_a >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_t_a =" & (g1) & " and code_k_t_a >" & k1 & ") OR (code_g_t_a =" & g1 & " and code_k_t_a=" & k1 & " and code_m_t_a >=" & m1 & ")  or   (code_g_t_a >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_t_a =" & (g1) & " and code_k_t_a >=" & k1 & ")  or  (code_g_t_a >" & g1 & "))"
            Else
                shart_moeen_prozhe = shart_moeen_prozhe & ""
            End If

            ' Upper bound for the _t_a family, the same shape as the _h_a upper bound.
            If k2 > 0 And m2 > 0 And tr2 > 0 And tr22 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_t_a =" & (g2) & " and code_k_t_a <" & k2 & ") or  (code_g_t_a <" & g2 & ") or (code_g_t_a =" & g2 & " and code_k_t_a =" & k2 & " and code_m_t_a = " & m2 & " and code_t_t_a < " & tr2 & " )or (code_g_t_a =" & g2 & " and code_k_t_a =" & k2 & " and code_m_t_a < " & m2 & "  )or (code_g_t_a =" & g2 & " and code_k_t_a =" & k2 & " and code_m_t_a = " & m2 & " and code_t_t_a = " & tr2 & " and code_t2_t_a <= " & tr22 & ")) "
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 And tr2 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_t_a =" & g2 & " and code_k_t_a <" & k2 & ") OR (code_g_t_a =" & g2 & " and code_k_t_a=" & k2 & " and code_m_t_a <" & m2 & ") OR   (code_g_t_a =" & g2 & " and code_k_t_a=" & k2 & " and code_m_t_a =" & m2 & " and code_t_t_a <=" & tr2 & " ) OR (code_g_t_a <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_t_a =" & g2 & " and code_k_t_a <" & k2 & ") OR (code_g_t_a =" & g2 & " and code_k_t_a=" & k2 & " and code_m_t_a <=" & m2 & ") or  (code_g_t_a <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_t_a =" & (g2) & " and code_k_t_a <=" & k2 & ") or  (code_g_t_a <" & g2 & "))"
            Else
                shart_moeen_prozhe = shart_moeen_prozhe & ""
            End If

            ' The gv/zv lower pair, tested against code_gv_t_a and code_zv_t_a.
            If Val(gv1) > 0 And Val(zv1) > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_gv_t_a =" & Val(gv1) & " and code_zv_t_a >=" & Val(zv1) & ") or  code_gv_t_a >" & Val(gv1) & ")  "
            ElseIf Val(gv1) > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ( code_gv_t_a >=" & Val(gv1) & ") "
            Else
                shart_moeen_prozhe = shart_moeen_prozhe & ""
            End If

            If Val(gv2) > 0 And Val(zv2) > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_gv_t_a =" & Val(gv2) & " and code_zv_t_a <=" & Val(zv2) & ") or  code_gv_t_a <" & Val(gv2) & ")  "
            ElseIf Val(gv2) > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ( code_gv_t_a<=" & Val(gv2) & ") "
            Else
                shart_moeen_prozhe = shart_moeen_prozhe & ""
            End If

            ' Mid(…, 5, …) drops the leading " and" (four characters), so each part can be wrapped
            ' in parentheses. For example, " and (x)" and " and (y)" become " and (( (x)) or (
            ' (y)))". If shart_moeen is empty the _t_a clauses stay as they are, and if both are
            ' empty nothing is added.
            If shart_moeen_prozhe <> "" And shart_moeen <> "" Then
                shart_moeen_prozhe = " and ((" & Mid(shart_moeen, 5, Len(shart_moeen)) & ") or (" & Mid(shart_moeen_prozhe, 5, Len(shart_moeen_prozhe)) & "))"
            ElseIf shart_moeen <> "" Then
                ' Only the _h_a clauses exist here, so they are used on their own.
                shart_moeen_prozhe = shart_moeen
            End If

            ' The merged group is appended once, ANDed with the clauses built above.
            shart = shart & shart_moeen_prozhe
        End If

        '-------------------------------------------------------------
        If kd1 > 0 And md1 > 0 And td1 > 0 And td12 > 0 Then
            ' Income-account lower bound from gd1…td12 on the _daramad_r columns. It is not gated
            ' by any form's visibility and goes straight into shart, so it is ANDed rather than
            ' ORed with another family. The branch order and the lexicographic logic match the
            ' _h_a bounds.
            shart = shart & " and ((code_g_daramad_r =" & (gd1) & " and code_k_daramad_r >" & kd1 & ") or  (code_g_daramad_r >" & gd1 & ") or (code_g_daramad_r =" & gd1 & " and code_k_daramad_r =" & kd1 & " and code_m_daramad_r = " & md1 & " and code_t_daramad_r > " & td1 & " ) or (code_g_daramad_r =" & gd1 & " and code_k_daramad_r =" & kd1 & " and code_m_daramad_r > " & md1 & "  )or (code_g_daramad_r =" & gd1 & " and code_k_daramad_r =" & kd1 & " and code_m_daramad_r = " & md1 & " and code_t_daramad_r = " & td1 & " and code_t2_daramad_r >= " & td12 & " )  ) "
        ElseIf gd1 > 0 And kd1 > 0 And md1 > 0 And td1 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & (gd1) & " and code_k_daramad_r >" & kd1 & ") OR (code_g_daramad_r =" & gd1 & " and code_k_daramad_r=" & kd1 & " and code_m_daramad_r >" & md1 & ")  OR (code_g_daramad_r =" & gd1 & " and code_k_daramad_r=" & kd1 & " and code_m_daramad_r =" & md1 & " and code_t_daramad_r >=" & td1 & " ) OR  (code_g_daramad_r >" & gd1 & "))"
        ElseIf gd1 > 0 And kd1 > 0 And md1 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & (gd1) & " and code_k_daramad_r >" & kd1 & ") OR (code_g_daramad_r =" & gd1 & " and code_k_daramad_r=" & kd1 & " and code_m_daramad_r >=" & md1 & ")  or   (code_g_daramad_r >" & gd1 & "))"
        ElseIf gd1 > 0 And kd1 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & (gd1) & " and code_k_daramad_r >=" & kd1 & ")  or  (code_g_daramad_r >" & gd1 & "))"
        Else
            shart = shart & ""
        End If

        ' Upper bound for the same columns, from gd2…td22, built with < and <=.
        If kd2 > 0 And md2 > 0 And td2 > 0 And td22 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & (gd2) & " and code_k_daramad_r <" & kd2 & ") or  (code_g_daramad_r <" & gd2 & ") or (code_g_daramad_r =" & gd2 & " and code_k_daramad_r =" & kd2 & " and code_m_daramad_r = " & md2 & " and code_t_daramad_r < " & td2 & " )or (code_g_daramad_r =" & gd2 & " and code_k_daramad_r =" & kd2 & " and code_m_daramad_r < " & md2 & "  )or (code_g_daramad_r =" & gd2 & " and code_k_daramad_r =" & kd2 & " and code_m_daramad_r = " & md2 & " and code_t_daramad_r = " & td2 & " and code_t2_daramad_r <= " & td22 & ")) "
        ElseIf gd2 > 0 And kd2 > 0 And md2 > 0 And td2 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & gd2 & " and code_k_daramad_r <" & kd2 & ") OR (code_g_daramad_r =" & gd2 & " and code_k_daramad_r=" & kd2 & " and code_m_daramad_r <" & md2 & ") OR   (code_g_daramad_r =" & gd2 & " and code_k_daramad_r=" & kd2 & " and code_m_daramad_r =" & md2 & " and code_t_daramad_r <=" & td2 & " ) OR (code_g_daramad_r <" & gd2 & "))"
        ElseIf gd2 > 0 And kd2 > 0 And md2 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & gd2 & " and code_k_daramad_r <" & kd2 & ") OR (code_g_daramad_r =" & gd2 & " and code_k_daramad_r=" & kd2 & " and code_m_daramad_r <=" & md2 & ") or  (code_g_daramad_r <" & gd2 & "))"
        ElseIf gd2 > 0 And kd2 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & (gd2) & " and code_k_daramad_r <=" & kd2 & ") or  (code_g_daramad_r <" & gd2 & "))"
        Else
            shart = shart & ""
        End If

        ' The gvd/zvd pairs are appended to shart_moeen, not to shart. They reach shart only
        ' through the merge in the Form_Kh_Nagd/Form_Kh_Odat block below, where they join the ORed
        ' group.
        If Val(gvd1) > 0 And Val(zvd1) > 0 Then
            shart_moeen = shart_moeen & " and ((code_gv_daramad =" & Val(gvd1) & " and code_zv_daramad >=" & Val(zvd1) & ") or  code_gv_daramad >" & Val(gvd1) & ")  "
        ElseIf Val(gvd1) > 0 Then
            shart_moeen = shart_moeen & " and ( code_gv_daramad >=" & Val(gvd1) & ") "
        Else
            shart_moeen = shart_moeen & ""
        End If

        ' The gvd2/zvd2 upper pair uses the same pattern as the gv2/zv2 pair.
        If Val(gvd2) > 0 And Val(zvd2) > 0 Then
            shart_moeen = shart_moeen & " and ((code_gv_daramad =" & Val(gvd2) & " and code_zv_daramad <=" & Val(zvd2) & ") or  code_gv_daramad <" & Val(gvd2) & ")  "
        ElseIf Val(gvd2) > 0 Then
            shart_moeen = shart_moeen & " and ( code_gv_daramad<=" & Val(gvd2) & ") "
        Else
            shart_moeen = shart_moeen & ""
        End If

        '-----------------------------------------------------------------------
        If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True Or Form_Kh_Odat.Visible = True Then

            ' Bank-account range on the _bank columns from gb1…tb22. It runs only when
            ' Form_Kh_Aval_Bank_Bargashti_Sandog1 or Form_Kh_Odat is visible and is ANDed directly
            ' into shart.
            If kb1 > 0 And mb1 > 0 And tb1 > 0 And tb12 > 0 Then
                shart = shart & " and ((code_g_bank =" & (gb1) & " and code_k_bank >" & kb1 & ") or  (code_g_bank >" & gb1 & ") or (code_g_bank =" & gb1 & " and code_k_bank =" & kb1 & " and code_m_bank = " & mb1 & " and code_t_bank > " & tb1 & " ) or (code_g_bank =" & gb1 & " and code_k_bank =" & kb1 & " and code_m_bank > " & mb1 & "  )or (code_g_bank =" & gb1 & " and code_k_bank =" & kb1 & " and code_m_bank = " & mb1 & " and code_t_bank = " & tb1 & " and code_t2_bank >= " & tb12 & " )  ) "
            ElseIf gb1 > 0 And kb1 > 0 And mb1 > 0 And tb1 > 0 Then
                shart = shart & " and ((code_g_bank =" & (gb1) & " and code_k_bank >" & kb1 & ") OR (code_g_bank =" & gb1 & " and code_k_bank=" & kb1 & " and code_m_bank >" & mb1 & ")  OR (code_g_bank =" & gb1 & " and code_k_bank=" & kb1 & " and code_m_bank =" & mb1 & " and code_t_bank >=" & tb1 & " ) OR  (code_g_bank >" & gb1 & "))"
            ElseIf gb1 > 0 And kb1 > 0 And mb1 > 0 Then
                shart = shart & " and ((code_g_bank =" & (gb1) & " and code_k_bank >" & kb1 & ") OR (code_g_bank =" & gb1 & " and code_k_bank=" & kb1 & " and code_m_bank >=" & mb1 & ")  or   (code_g_bank >" & gb1 & "))"
            ElseIf gb1 > 0 And kb1 > 0 Then
                shart = shart & " and ((code_g_bank =" & (gb1) & " and code_k_bank >=" & kb1 & ")  or  (code_g_bank >" & gb1 & "))"
            Else
                shart = shart & ""
            End If

            ' Upper bank bound, built with < and <= in the same way as the other upper bounds.
            If kb2 > 0 And mb2 > 0 And tb2 > 0 And tb22 > 0 Then
                shart = shart & " and ((code_g_bank =" & (gb2) & " and code_k_bank <" & kb2 & ") or  (code_g_bank <" & gb2 & ") or (code_g_bank =" & gb2 & " and code_k_bank =" & kb2 & " and code_m_bank = " & mb2 & " and code_t_bank < " & tb2 & " )or (code_g_bank =" & gb2 & " and code_k_bank =" & kb2 & " and code_m_bank < " & mb2 & "  )or (code_g_bank =" & gb2 & " and code_k_bank =" & kb2 & " and code_m_bank = " & mb2 & " and code_t_bank = " & tb2 & " and code_t2_bank <= " & tb22 & ")) "
            ElseIf gb2 > 0 And kb2 > 0 And mb2 > 0 And tb2 > 0 Then
                shart = shart & " and ((code_g_bank =" & gb2 & " and code_k_bank <" & kb2 & ") OR (code_g_bank =" & gb2 & " and code_k_bank=" & kb2 & " and code_m_bank <" & mb2 & ") OR   (code_g_bank =" & gb2 & " and code_k_bank=" & kb2 & " and code_m_bank =" & mb2 & " and code_t_bank <=" & tb2 & " ) OR (code_g_bank <" & gb2 & "))"
            ElseIf gb2 > 0 And kb2 > 0 And mb2 > 0 Then
                shart = shart & " and ((code_g_bank =" & gb2 & " and code_k_bank <" & kb2 & ") OR (code_g_bank =" & gb2 & " and code_k_bank=" & kb2 & " and code_m_bank <=" & mb2 & ") or  (code_g_bank <" & gb2 & "))"
            ElseIf gb2 > 0 And kb2 > 0 Then
                shart = shart & " and ((code_g_bank =" & (gb2) & " and code_k_bank <=" & kb2 & ") or  (code_g_bank <" & gb2 & "))"
            Else
                shart = shart & ""
            End If
        End If

        '-----------------------------------------------------------------------------------
        '--------------------------------------------------
        If Form_Kh_Nagd.Visible = True Or Form_Kh_Odat.Visible = True Then
            ' When Form_Kh_Nagd or Form_Kh_Odat is visible, the same g1…tr22 bounds are tested on
            ' the _bad columns instead of _h_a. Because the block at the top did not run in this
            ' case, shart_moeen holds only what the gvd/zvd steps added before this point.
            If k1 > 0 And m1 > 0 And tr1 > 0 And tr12 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_bad =" & (g1) & " and code_k_bad >" & k1 & ") or  (code_g_bad >" & g1 & ") or (code_g_bad =" & g1 & " and code_k_bad =" & k1 & " and code_m_bad = " & m1 & " and code_t_bad > " & tr1 & " ) or (code_g_bad =" & g1 & " and code_k_bad =" & k1 & " and code_m_bad > " & m1 & "  )or (code_g_bad =" & g1 & " and code_k_bad =" & k1 & " and code_m_bad = " & m1 & " and code_t_bad = " & tr1 & " and code_t2_bad >= " & tr12 & " )  ) "
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 And tr1 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_bad =" & (g1) & " and code_k_bad >" & k1 & ") OR (code_g_bad =" & g1 & " and code_k_bad=" & k1 & " and code_m_bad >" & m1 & ")  OR (code_g_bad =" & g1 & " and code_k_bad=" & k1 & " and code_m_bad =" & m1 & " and code_t_bad >=" & tr1 & " ) OR  (code_g_bad >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_bad =" & (g1) & " and code_k_bad >" & k1 & ") OR (code_g_bad =" & g1 & " and code_k_bad=" & k1 & " and code_m_bad >=" & m1 & ")  or   (code_g_bad >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_bad =" & (g1) & " and code_k_bad >=" & k1 & ")  or  (code_g_bad >" & g1 & "))"
            Else
                shart_moeen = shart_moeen & ""
            End If

            ' Upper bound for the _bad family.
            If k2 > 0 And m2 > 0 And tr2 > 0 And tr22 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_bad =" & (g2) & " and code_k_bad <" & k2 & ") or  (code_g_bad <" & g2 & ") or (code_g_bad =" & g2 & " and code_k_bad =" & k2 & " and code_m_bad = " & m2 & " and code_t_bad < " & tr2 & " )or (code_g_bad =" & g2 & " and code_k_bad =" & k2 & " and code_m_bad < " & m2 & "  )or (code_g_bad =" & g2 & " and code_k_bad =" & k2 & " and code_m_bad = " & m2 & " and code_t_bad = " & tr2 & " and code_t2_bad <= " & tr22 & ")) "
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 And tr2 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_bad =" & g2 & " and code_k_bad <" & k2 & ") OR (code_g_bad =" & g2 & " and code_k_bad=" & k2 & " and code_m_bad <" & m2 & ") OR   (code_g_bad =" & g2 & " and code_k_bad=" & k2 & " and code_m_bad =" & m2 & " and code_t_bad <=" & tr2 & " ) OR (code_g_bad <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_bad =" & g2 & " and code_k_bad <" & k2 & ") OR (code_g_bad =" & g2 & " and code_k_bad=" & k2 & " and code_m_bad <=" & m2 & ") or  (code_g_bad <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 Then
                shart_moeen = shart_moeen & " and ((code_g_bad =" & (g2) & " and code_k_bad <=" & k2 & ") or  (code_g_bad <" & g2 & "))"
            Else
                shart_moeen = shart_moeen & ""
            End If

            ' The gv/zv lower pair applied to code_gv_bad and code_zv_bad.
            If Val(gv1) > 0 And Val(zv1) > 0 Then
                shart_moeen = shart_moeen & " and ((code_gv_bad =" & Val(gv1) & " and code_zv_bad >=" & Val(zv1) & ") or  code_gv_bad >" & Val(gv1) & ")  "
            ElseIf Val(gv1) > 0 Then
                shart_moeen = shart_moeen & " and ( code_gv_bad >=" & Val(gv1) & ") "
            Else
                shart_moeen = shart_moeen & ""
            End If

            If Val(gv2) > 0 And Val(zv2) > 0 Then
                shart_moeen = shart_moeen & " and ((code_gv_bad =" & Val(gv2) & " and code_zv_bad <=" & Val(zv2) & ") or  code_gv_bad <" & Val(gv2) & ")  "
            ElseIf Val(gv2) > 0 Then
                shart_moeen = shart_moeen & " and ( code_gv_bad<=" & Val(gv2) & ") "
            Else
                shart_moeen = shart_moeen & ""
            End If

            '--------------------------------------------------
            If k1 > 0 And m1 > 0 And tr1 > 0 And tr12 > 0 Then
                ' The second family here is the _bas columns, collected in shart_moeen_prozhe so
                ' it can be ORed with the _bad family.
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_bas =" & (g1) & " and code_k_bas >" & k1 & ") or  (code_g_bas >" & g1 & ") or (code_g_bas =" & g1 & " and code_k_bas =" & k1 & " and code_m_bas = " & m1 & " and code_t_bas > " & tr1 & " ) or (code_g_bas =" & g1 & " and code_k_bas =" & k1 & " and code_m_bas > " & m1 & "  )or (code_g_bas =" & g1 & " and code_k_bas =" & k1 & " and code_m_bas = " & m1 & " and code_t_bas = " & tr1 & " and code_t2_bas >= " & tr12 & " )  ) "
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 And tr1 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_bas =" & (g1) & " and code_k_bas >" & k1 & ") OR (code_g_bas =" & g1 & " and code_k_bas=" & k1 & " and code_m_bas >" & m1 & ")  OR (code_g_bas =" & g1 & " and code_k_bas=" & k1 & " and code_m_bas =" & m1 & " and code_t_bas >=" & tr1 & " ) OR  (code_g_bas >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_bas =" & (g1) & " and code_k_bas >" & k1 & ") OR (code_g_bas =" & g1 & " and code_k_bas=" & k1 & " and code_m_bas >=" & m1 & ")  or   (code_g_bas >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_bas =" & (g1) & " and code_k_bas >=" & k1 & ")  or  (code_g_bas >" & g1 & "))"
            Else
                shart_moeen_prozhe = shart_moeen_prozhe & ""
            End If

            ' Upper bound for the _bas family.
            If k2 > 0 And m2 > 0 And tr2 > 0 And tr22 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_bas =" & (g2) & " and code_k_bas <" & k2 & ") or  (code_g_bas <" & g2 & ") or (code_g_bas =" & g2 & " and code_k_bas =" & k2 & " and code_m_bas = " & m2 & " and code_t_bas < " & tr2 & " )or (code_g_bas =" & g2 & " and code_k_bas =" & k2 & " and code_m_bas < " & m2 & "  )or (code_g_bas =" & g2 & " and code_k_bas =" & k2 & " and code_m_bas = " & m2 & " and code_t_bas = " & tr2 & " and code_t2_bas <= " & tr22 & ")) "
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 And tr2 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_bas =" & g2 & " and code_k_bas <" & k2 & ") OR (code_g_bas =" & g2 & " and code_k_bas=" & k2 & " and code_m_bas <" & m2 & ") OR   (code_g_bas =" & g2 & " and code_k_bas=" & k2 & " and code_m_bas =" & m2 & " and code_t_bas <=" & tr2 & " ) OR (code_g_bas <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_bas =" & g2 & " and code_k_bas <" & k2 & ") OR (code_g_bas =" & g2 & " and code_k_bas=" & k2 & " and code_m_bas <=" & m2 & ") or  (code_g_bas <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_g_bas =" & (g2) & " and code_k_bas <=" & k2 & ") or  (code_g_bas <" & g2 & "))"
            Else
                shart_moeen_prozhe = shart_moeen_prozhe & ""
            End If

            ' The gv/zv lower pair applied to the _bas columns.
            If Val(gv1) > 0 And Val(zv1) > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_gv_bas =" & Val(gv1) & " and code_zv_bas >=" & Val(zv1) & ") or  code_gv_bas >" & Val(gv1) & ")  "
            ElseIf Val(gv1) > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ( code_gv_bas >=" & Val(gv1) & ") "
            Else
                shart_moeen_prozhe = shart_moeen_prozhe & ""
            End If

            If Val(gv2) > 0 And Val(zv2) > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ((code_gv_bas =" & Val(gv2) & " and code_zv_bas <=" & Val(zv2) & ") or  code_gv_bas <" & Val(gv2) & ")  "
            ElseIf Val(gv2) > 0 Then
                shart_moeen_prozhe = shart_moeen_prozhe & " and ( code_gv_bas<=" & Val(gv2) & ") "
            Else
                shart_moeen_prozhe = shart_moeen_prozhe & ""
            End If

            ' Same Mid-based merge as in the first block: a row passes when either the _bad group
            ' or the _bas group is in range.
            If shart_moeen_prozhe <> "" And shart_moeen <> "" Then
                shart_moeen_prozhe = " and ((" & Mid(shart_moeen, 5, Len(shart_moeen)) & ") or (" & Mid(shart_moeen_prozhe, 5, Len(shart_moeen_prozhe)) & "))"
            ElseIf shart_moeen <> "" Then
                shart_moeen_prozhe = shart_moeen
            End If
            ' Appended once, ANDed with everything added to shart so far.
            shart = shart & shart_moeen_prozhe
        End If

        ' shart is complete before any db_show call, so each visible form refreshes with the whole
        ' filter. More than one form can be refreshed if several are visible.
        If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True Then Form_Kh_Aval_Bank_Bargashti_Sandog1.db_show()
        If Form_Kh_Nagd.Visible = True Then Form_Kh_Nagd.db_show()
        If Form_Kh_Odat.Visible = True Then Form_Kh_Odat.db_show()
        ' The dialog closes only after the refresh calls have returned.
        Me.Close()
    End Sub
End Class
