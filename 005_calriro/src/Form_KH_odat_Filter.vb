' Builds a SQL filter fragment from this form's fields, then returns control to whichever list
' form is open. nomayesh clears shart and appends one " and (...)" term for each criterion that is
' filled in. The criteria cover date, number and amount ranges, an account number, a type, a bank
' code and a status, plus several ranges over multi-level codes. Which code columns are tested
' depends on whether Form_Kh_Nagd, Form_Kh_Odat and Form_Kh_Aval_Bank_Bargashti_Sandog1 are
' visible, so their visibility is part of the input. Once shart is complete, db_show runs on each
' visible form and this form closes.
Option Compare Text

Partial Public Class Form_Kh_Odat_Filter
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every criterion is added as text that starts with " and ", so shart is a chain of AND terms
    ''' that must follow an existing condition. Empty, blank or zero inputs add nothing, so shart
    ''' stays empty when no criterion is set. Typed text has its single quotes doubled. The numeric
    ''' code variables are joined in as they are.
    ''' </summary>
    Private Sub nomayesh()
        ' shart is not declared in this method, so its value outlives the call. Clearing it first
        ' keeps terms from an earlier run from piling up.
        shart = ""
        ' The converted value only decides whether both fields hold valid dates. The between term
        ' uses t1 and t2 exactly as typed, so date_chek is compared with the text in the entered
        ' calendar form. If either date is invalid, no date term is added.
        If IsDate(shamsi_to_miliadi.tabdil(t1.Text)) And IsDate(shamsi_to_miliadi.tabdil(t2.Text)) Then
            shart = shart & " and (date_chek between '" & Replace(t1.Text, "'", "''") & "' and '" & Replace(t2.Text, "'", "''") & "') "
        End If

        ' Both ends must be non-blank. A single bound is ignored rather than turned into an open
        ' range. Both values are compared as quoted strings.
        If Trim(t3.Text) <> "" And Trim(t4.Text) <> "" Then
            shart = shart & " and (sh_chek between '" & Replace(t3.Text, "'", "''") & "' and '" & Replace(t4.Text, "'", "''") & "') "
        End If

        ' Thousands separators are removed before conversion, so "1,200,000" becomes 1200000. The
        ' range is added only when both amounts are above zero.
        If CDec(Replace(t5.Text, ",", "")) > 0 And CDec(Replace(t6.Text, ",", "")) > 0 Then
            shart = shart & " and (mablag_chek between '" & CDec(Replace(t5.Text, ",", "")) & "' and '" & CDec(Replace(t6.Text, ",", "")) & "') "
        End If

        ' A non-blank t7 gives an exact match on sh_jari, with any single quote doubled.
        If Trim(t7.Text) <> "" Then
            shart = shart & " and (sh_jari = '" & Replace(t7.Text, "'", "''") & "') "
        End If


        ' Index 2 of c1 means no filter on noe_chek. Any other choice filters on the shown text as
        ' an N-prefixed literal, passed through ClsFunction.toPersianSQL and wrapped in
        ' parentheses.
        If c1.SelectedIndex <> 2 Then shart = shart & " and ( " & ClsFunction.toPersianSQL(" noe_chek = N'" & Replace(Trim(c1.Text), "'", "''") & "' ") & ") "
        ' code_bank is set outside this method. Zero or less adds no filter on code_bank_shobe.
        If code_bank > 0 Then
            shart = shart & " and code_bank_shobe ='" & code_bank & "'"
        End If


        ' c2 counts only while it is visible, and index 0 adds nothing. Index 1 always means
        ' nazdesandog. Index 2 means bargashti normally, but nazdesandogbargashti when
        ' Form_Kh_Nagd is visible.
        If c2.Visible And Form_Kh_Nagd.Visible = False Then
            If c2.SelectedIndex = 1 Then shart = shart & " and vaziatgabi='nazdesandog' "
            If c2.SelectedIndex = 2 Then shart = shart & " and vaziatgabi='bargashti' "

        ElseIf c2.Visible And Form_Kh_Nagd.Visible = True Then
            If c2.SelectedIndex = 1 Then shart = shart & " and vaziatgabi='nazdesandog' "
            If c2.SelectedIndex = 2 Then shart = shart & " and vaziatgabi='nazdesandogbargashti' "
        End If


        ' sh_hesab_a collects the range terms on one side's account columns and sh_hesab_t on the
        ' other side's. They are later joined with OR, so a row passes when either side is in
        ' range. The two account blocks below have conditions that exclude each other, so each run
        ' fills these strings from empty at most once.
        Dim sh_hesab_a As String = ""
        Dim sh_hesab_t As String = ""

        '-------------------------------deyn-------------------------------------------------------
        If Form_Kh_Nagd.Visible = False And Form_Kh_Odat.Visible = False Then
            ' Lower bound on the (g, k, m, t, t2) account path, compared level by level: a row
            ' passes when its path is at or after g1-k1-m1-tr1-tr12. For 1-2-3-4-5, row 1-2-3-4-6
            ' passes through the last term, 1-2-3-5-0 through code_t_h_a > 4, 1-2-4-0-0 through
            ' code_m_h_a > 3 and 2-0-0-0-0 through code_g_h_a > 1. Row 1-2-3-4-4 fails. This first
            ' test checks k1, m1, tr1 and tr12 but not g1.
            If k1 > 0 And m1 > 0 And tr1 > 0 And tr12 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_h_a =" & g1 & " and code_k_h_a >" & k1 & ") or  (code_g_h_a >" & g1 & ") or (code_g_h_a =" & g1 & " and code_k_h_a =" & k1 & " and code_m_h_a = " & m1 & " and code_t_h_a > " & tr1 & " ) or (code_g_h_a =" & g1 & " and code_k_h_a =" & k1 & " and code_m_h_a > " & m1 & "  )or (code_g_h_a =" & g1 & " and code_k_h_a =" & k1 & " and code_m_h_a = " & m1 & " and code_t_h_a = " & tr1 & " and code_t2_h_a >= " & tr12 & " )  ) "
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 And tr1 > 0 Then
                ' With four levels, the last level becomes inclusive. For g1=1, k1=2, m1=3, tr1=4,
                ' rows 1-2-3-4 and 1-2-3-9 pass, and 1-2-3-3 fails.
                sh_hesab_a = sh_hesab_a & " and ((code_g_h_a =" & g1 & " and code_k_h_a >" & k1 & ") OR (code_g_h_a =" & g1 & " and code_k_h_a=" & k1 & " and code_m_h_a >" & m1 & ")  OR (code_g_h_a =" & g1 & " and code_k_h_a=" & k1 & " and code_m_h_a =" & m1 & " and code_t_h_a >=" & tr1 & " ) OR  (code_g_h_a >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 Then
                ' With three levels and g1=1, k1=2, m1=3, rows 1-2-3, 1-5-0 and 2-0-0 pass, and
                ' 1-2-2 fails.
                sh_hesab_a = sh_hesab_a & " and ((code_g_h_a =" & g1 & " and code_k_h_a >" & k1 & ") OR (code_g_h_a =" & g1 & " and code_k_h_a=" & k1 & " and code_m_h_a >=" & m1 & ")  or   (code_g_h_a >" & g1 & "))"

            ElseIf g1 > 0 And k1 > 0 Then
                ' With two levels and g1=1, k1=2, rows 1-2, 1-7 and 3-0 pass, and 1-1 fails. If k1
                ' is zero, no lower bound is added even when g1 is set.
                sh_hesab_a = sh_hesab_a & " and ((code_g_h_a =" & g1 & " and code_k_h_a >=" & k1 & ")  or  (code_g_h_a >" & g1 & "))"
            Else
                sh_hesab_a = sh_hesab_a & ""
            End If

            If k2 > 0 And m2 > 0 And tr2 > 0 And tr22 > 0 Then
                ' The upper bound mirrors the lower one. The comparisons flip to < and the deepest
                ' level uses <=, so a row passes when its path is at or before g2-k2-m2-tr2-tr22.
                ' In the two-level branch with g2=3, k2=1, rows 3-1 and 2-9 pass and 3-2 fails.
                sh_hesab_a = sh_hesab_a & " and ((code_g_h_a =" & g2 & " and code_k_h_a <" & k2 & ") or  (code_g_h_a <" & g2 & ") or (code_g_h_a =" & g2 & " and code_k_h_a =" & k2 & " and code_m_h_a = " & m2 & " and code_t_h_a < " & tr2 & " )or (code_g_h_a =" & g2 & " and code_k_h_a =" & k2 & " and code_m_h_a < " & m2 & "  )or (code_g_h_a =" & g2 & " and code_k_h_a =" & k2 & " and code_m_h_a = " & m2 & " and code_t_h_a = " & tr2 & " and code_t2_h_a <= " & tr22 & ")) "
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 And tr2 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_h_a =" & g2 & " and code_k_h_a <" & k2 & ") OR (code_g_h_a =" & g2 & " and code_k_h_a=" & k2 & " and code_m_h_a <" & m2 & ") OR   (code_g_h_a =" & g2 & " and code_k_h_a=" & k2 & " and code_m_h_a =" & m2 & " and code_t_h_a <=" & tr2 & " ) OR (code_g_h_a <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_h_a =" & g2 & " and code_k_h_a <" & k2 & ") OR (code_g_h_a =" & g2 & " and code_k_h_a=" & k2 & " and code_m_h_a <=" & m2 & ") or  (code_g_h_a <" & g2 & "))"

            ElseIf g2 > 0 And k2 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_h_a =" & g2 & " and code_k_h_a <=" & k2 & ") or  (code_g_h_a <" & g2 & "))"
            Else
                sh_hesab_a = sh_hesab_a & ""
            End If

            ' gv1 and zv1 are read with Val, so blank or non-numeric text gives 0 and skips the
            ' bound. With gv1 "10" and zv1 "5", rows 10-5, 10-8 and 11-0 pass and 10-4 fails. A
            ' zv1 value without gv1 is ignored.
            If Val(gv1) > 0 And Val(zv1) > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_gv_h_a =" & Val(gv1) & " and code_zv_h_a >=" & Val(zv1) & ") or  code_gv_h_a >" & Val(gv1) & ")  "
            ElseIf Val(gv1) > 0 Then
                sh_hesab_a = sh_hesab_a & " and ( code_gv_h_a >=" & Val(gv1) & ") "
            Else
                sh_hesab_a = sh_hesab_a & ""
            End If
            ' This is the same two-level pattern as an upper bound. With gv2 "20" and zv2 "3",
            ' rows 20-3 and 19-9 pass and 20-4 fails.
            If Val(gv2) > 0 And Val(zv2) > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_gv_h_a =" & Val(gv2) & " and code_zv_h_a <=" & Val(zv2) & ") or  code_gv_h_a <" & Val(gv2) & ")  "
            ElseIf Val(gv2) > 0 Then
                sh_hesab_a = sh_hesab_a & " and ( code_gv_h_a<=" & Val(gv2) & ") "
            Else
                sh_hesab_a = sh_hesab_a & ""
            End If
            '-------------------------------bestan-------------------------------------------------------

            If k1 > 0 And m1 > 0 And tr1 > 0 And tr12 > 0 Then
                ' The same bounds are rebuilt on the *_t_a columns. Every branch test matches the
                ' h_a side, so for the same inputs both strings end up empty or both filled.
                sh_hesab_t = sh_hesab_t & " and ((code_g_t_a =" & g1 & " and code_k_t_a >" & k1 & ") or  (code_g_t_a >" & g1 & ") or (code_g_t_a =" & g1 & " and code_k_t_a =" & k1 & " and code_m_t_a = " & m1 & " and code_t_t_a > " & tr1 & " ) or (code_g_t_a =" & g1 & " and code_k_t_a =" & k1 & " and code_m_t_a > " & m1 & "  )or (code_g_t_a =" & g1 & " and code_k_t_a =" & k1 & " and code_m_t_a = " & m1 & " and code_t_t_a = " & tr1 & " and code_t2_t_a >= " & tr12 & " )  ) "
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 And tr1 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_t_a =" & g1 & " and code_k_t_a >" & k1 & ") OR (code_g_t_a =" & g1 & " and code_k_t_a=" & k1 & " and code_m_t_a >" & m1 & ")  OR (code_g_t_a =" & g1 & " and code_k_t_a=" & k1 & " and code_m_t_a =" & m1 & " and code_t_t_a >=" & tr1 & " ) OR  (code_g_t_a >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_t_a =" & g1 & " and code_k_t_a >" & k1 & ") OR (code_g_t_a =" & g1 & " and code_k_t_a=" & k1 & " and code_m_t_a >=" & m1 & ")  or   (code_g_t_a >" & g1 & "))"

            ElseIf g1 > 0 And k1 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_t_a =" & g1 & " and code_k_t_a >=" & k1 & ")  or  (code_g_t_a >" & g1 & "))"
            Else
                sh_hesab_t = sh_hesab_t & ""
            End If

            If k2 > 0 And m2 > 0 And tr2 > 0 And tr22 > 0 Then
                ' Upper bound on the t_a path, built exactly like the h_a upper bound from g2, k2,
                ' m2, tr2 and tr22.
                sh_hesab_t = sh_hesab_t & " and ((code_g_t_a =" & g2 & " and code_k_t_a <" & k2 & ") or  (code_g_t_a <" & g2 & ") or (code_g_t_a =" & g2 & " and code_k_t_a =" & k2 & " and code_m_t_a = " & m2 & " and code_t_t_a < " & tr2 & " )or (code_g_t_a =" & g2 & " and code_k_t_a =" & k2 & " and code_m_t_a < " & m2 & "  )or (code_g_t_a =" & g2 & " and code_k_t_a =" & k2 & " and code_m_t_a = " & m2 & " and code_t_t_a = " & tr2 & " and code_t2_t_a <= " & tr22 & ")) "
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 And tr2 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_t_a =" & g2 & " and code_k_t_a <" & k2 & ") OR (code_g_t_a =" & g2 & " and code_k_t_a=" & k2 & " and code_m_t_a <" & m2 & ") OR   (code_g_t_a =" & g2 & " and code_k_t_a=" & k2 & " and code_m_t_a =" & m2 & " and code_t_t_a <=" & tr2 & " ) OR (code_g_t_a <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_t_a =" & g2 & " and code_k_t_a <" & k2 & ") OR (code_g_t_a =" & g2 & " and code_k_t_a=" & k2 & " and code_m_t_a <=" & m2 & ") or  (code_g_t_a <" & g2 & "))"

            ElseIf g2 > 0 And k2 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_t_a =" & g2 & " and code_k_t_a <=" & k2 & ") or  (code_g_t_a <" & g2 & "))"
            Else
                sh_hesab_t = sh_hesab_t & ""
            End If

            ' The gv/zv bounds on the t_a side use the same Val-based pattern as the h_a side.
            If Val(gv1) > 0 And Val(zv1) > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_gv_t_a =" & Val(gv1) & " and code_zv_t_a >=" & Val(zv1) & ") or  code_gv_t_a >" & Val(gv1) & ")  "
            ElseIf Val(gv1) > 0 Then
                sh_hesab_t = sh_hesab_t & " and ( code_gv_t_a >=" & Val(gv1) & ") "
            Else
                sh_hesab_t = sh_hesab_t & ""
            End If
            If Val(gv2) > 0 And Val(zv2) > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_gv_t_a =" & Val(gv2) & " and code_zv_t_a <=" & Val(zv2) & ") or  code_gv_t_a <" & Val(gv2) & ")  "
            ElseIf Val(gv2) > 0 Then
                sh_hesab_t = sh_hesab_t & " and ( code_gv_t_a<=" & Val(gv2) & ") "
            Else
                sh_hesab_t = sh_hesab_t & ""
            End If
            If sh_hesab_t <> "" And sh_hesab_a <> "" Then
                ' Mid from position 5 drops the leading " and" (the first four characters) of each
                ' string. With A = " and (x)" and T = " and (y)", the result is " and (( (x)) or (
                ' (y)))". A row then passes when either side's account is in range.
                sh_hesab_t = " and ((" & Mid(sh_hesab_a, 5, Len(sh_hesab_a)) & ") or (" & Mid(sh_hesab_t, 5, Len(sh_hesab_t)) & "))"
            ElseIf sh_hesab_a <> "" Then
                sh_hesab_t = sh_hesab_a
            End If
            ' This is appended only in this branch, that is, only when both Form_Kh_Nagd and
            ' Form_Kh_Odat are hidden.
            shart = shart & sh_hesab_t
        End If
        '-------------------------------bestan daramad-------------------------------------------------------

        If kd1 > 0 And md1 > 0 And td1 > 0 And td12 > 0 Then
            ' The daramad path is filtered whichever form is visible, with the same lower-bound
            ' pattern fed by gd1, kd1, md1, td1 and td12. Its terms go straight into shart with
            ' AND, not through any OR merge.
            shart = shart & " and ((code_g_daramad_r =" & gd1 & " and code_k_daramad_r >" & kd1 & ") or  (code_g_daramad_r >" & gd1 & ") or (code_g_daramad_r =" & gd1 & " and code_k_daramad_r =" & kd1 & " and code_m_daramad_r = " & md1 & " and code_t_daramad_r > " & td1 & " ) or (code_g_daramad_r =" & gd1 & " and code_k_daramad_r =" & kd1 & " and code_m_daramad_r > " & md1 & "  )or (code_g_daramad_r =" & gd1 & " and code_k_daramad_r =" & kd1 & " and code_m_daramad_r = " & md1 & " and code_t_daramad_r = " & td1 & " and code_t2_daramad_r >= " & td12 & " )  ) "
        ElseIf gd1 > 0 And kd1 > 0 And md1 > 0 And td1 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & gd1 & " and code_k_daramad_r >" & kd1 & ") OR (code_g_daramad_r =" & gd1 & " and code_k_daramad_r=" & kd1 & " and code_m_daramad_r >" & md1 & ")  OR (code_g_daramad_r =" & gd1 & " and code_k_daramad_r=" & kd1 & " and code_m_daramad_r =" & md1 & " and code_t_daramad_r >=" & td1 & " ) OR  (code_g_daramad_r >" & gd1 & "))"
        ElseIf gd1 > 0 And kd1 > 0 And md1 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & gd1 & " and code_k_daramad_r >" & kd1 & ") OR (code_g_daramad_r =" & gd1 & " and code_k_daramad_r=" & kd1 & " and code_m_daramad_r >=" & md1 & ")  or   (code_g_daramad_r >" & gd1 & "))"

        ElseIf gd1 > 0 And kd1 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & gd1 & " and code_k_daramad_r >=" & kd1 & ")  or  (code_g_daramad_r >" & gd1 & "))"
        Else
            shart = shart & ""
        End If


        ' Upper bound on the daramad path from gd2, kd2, md2, td2 and td22. It mirrors the account
        ' upper bound, with the deepest level inclusive.
        If kd2 > 0 And md2 > 0 And td2 > 0 And td22 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & gd2 & " and code_k_daramad_r <" & kd2 & ") or  (code_g_daramad_r <" & gd2 & ") or (code_g_daramad_r =" & gd2 & " and code_k_daramad_r =" & kd2 & " and code_m_daramad_r = " & md2 & " and code_t_daramad_r < " & td2 & " )or (code_g_daramad_r =" & gd2 & " and code_k_daramad_r =" & kd2 & " and code_m_daramad_r < " & md2 & "  )or (code_g_daramad_r =" & gd2 & " and code_k_daramad_r =" & kd2 & " and code_m_daramad_r = " & md2 & " and code_t_daramad_r = " & td2 & " and code_t2_daramad_r <= " & td22 & ")) "
        ElseIf gd2 > 0 And kd2 > 0 And md2 > 0 And td2 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & gd2 & " and code_k_daramad_r <" & kd2 & ") OR (code_g_daramad_r =" & gd2 & " and code_k_daramad_r=" & kd2 & " and code_m_daramad_r <" & md2 & ") OR   (code_g_daramad_r =" & gd2 & " and code_k_daramad_r=" & kd2 & " and code_m_daramad_r =" & md2 & " and code_t_daramad_r <=" & td2 & " ) OR (code_g_daramad_r <" & gd2 & "))"
        ElseIf gd2 > 0 And kd2 > 0 And md2 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & gd2 & " and code_k_daramad_r <" & kd2 & ") OR (code_g_daramad_r =" & gd2 & " and code_k_daramad_r=" & kd2 & " and code_m_daramad_r <=" & md2 & ") or  (code_g_daramad_r <" & gd2 & "))"

        ElseIf gd2 > 0 And kd2 > 0 Then
            shart = shart & " and ((code_g_daramad_r =" & gd2 & " and code_k_daramad_r <=" & kd2 & ") or  (code_g_daramad_r <" & gd2 & "))"
        Else
            shart = shart & ""
        End If


        ' The gvd/zvd bounds follow the gv/zv pattern on code_gv_daramad and code_zv_daramad. Val
        ' turns blank text into 0, which skips the term.
        If Val(gvd1) > 0 And Val(zvd1) > 0 Then
            shart = shart & " and ((code_gv_daramad =" & Val(gvd1) & " and code_zv_daramad >=" & Val(zvd1) & ") or  code_gv_daramad >" & Val(gvd1) & ")  "
        ElseIf Val(gvd1) > 0 Then
            shart = shart & " and ( code_gv_daramad >=" & Val(gvd1) & ") "
        Else
            shart = shart & ""
        End If
        ' Upper gvd/zvd bound. For example, gvd2 "7" with no zvd2 adds only code_gv_daramad <= 7.
        If Val(gvd2) > 0 And Val(zvd2) > 0 Then
            shart = shart & " and ((code_gv_daramad =" & Val(gvd2) & " and code_zv_daramad <=" & Val(zvd2) & ") or  code_gv_daramad <" & Val(gvd2) & ")  "
        ElseIf Val(gvd2) > 0 Then
            shart = shart & " and ( code_gv_daramad<=" & Val(gvd2) & ") "
        Else
            shart = shart & ""
        End If


        ' The bank code range applies only when Form_Kh_Aval_Bank_Bargashti_Sandog1 or
        ' Form_Kh_Odat is visible. Its terms go straight into shart with AND.
        If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True Or Form_Kh_Odat.Visible = True Then
            ' Lower bound on the code_*_bank path from gb1 through tb12, using the same
            ' level-by-level comparison as the account bounds.
            If kb1 > 0 And mb1 > 0 And tb1 > 0 And tb12 > 0 Then
                shart = shart & " and ((code_g_bank =" & gb1 & " and code_k_bank >" & kb1 & ") or  (code_g_bank >" & gb1 & ") or (code_g_bank =" & gb1 & " and code_k_bank =" & kb1 & " and code_m_bank = " & mb1 & " and code_t_bank > " & tb1 & " ) or (code_g_bank =" & gb1 & " and code_k_bank =" & kb1 & " and code_m_bank > " & mb1 & "  )or (code_g_bank =" & gb1 & " and code_k_bank =" & kb1 & " and code_m_bank = " & mb1 & " and code_t_bank = " & tb1 & " and code_t2_bank >= " & tb12 & " )  ) "
            ElseIf gb1 > 0 And kb1 > 0 And mb1 > 0 And tb1 > 0 Then
                shart = shart & " and ((code_g_bank =" & gb1 & " and code_k_bank >" & kb1 & ") OR (code_g_bank =" & gb1 & " and code_k_bank=" & kb1 & " and code_m_bank >" & mb1 & ")  OR (code_g_bank =" & gb1 & " and code_k_bank=" & kb1 & " and code_m_bank =" & mb1 & " and code_t_bank >=" & tb1 & " ) OR  (code_g_bank >" & gb1 & "))"
            ElseIf gb1 > 0 And kb1 > 0 And mb1 > 0 Then
                shart = shart & " and ((code_g_bank =" & gb1 & " and code_k_bank >" & kb1 & ") OR (code_g_bank =" & gb1 & " and code_k_bank=" & kb1 & " and code_m_bank >=" & mb1 & ")  or   (code_g_bank >" & gb1 & "))"

            ElseIf gb1 > 0 And kb1 > 0 Then
                shart = shart & " and ((code_g_bank =" & gb1 & " and code_k_bank >=" & kb1 & ")  or  (code_g_bank >" & gb1 & "))"
            Else
                shart = shart & ""
            End If


            ' Upper bound on the bank path from gb2 through tb22, with < on the higher levels and
            ' <= on the deepest one given.
            If kb2 > 0 And mb2 > 0 And tb2 > 0 And tb22 > 0 Then
                shart = shart & " and ((code_g_bank =" & gb2 & " and code_k_bank <" & kb2 & ") or  (code_g_bank <" & gb2 & ") or (code_g_bank =" & gb2 & " and code_k_bank =" & kb2 & " and code_m_bank = " & mb2 & " and code_t_bank < " & tb2 & " )or (code_g_bank =" & gb2 & " and code_k_bank =" & kb2 & " and code_m_bank < " & mb2 & "  )or (code_g_bank =" & gb2 & " and code_k_bank =" & kb2 & " and code_m_bank = " & mb2 & " and code_t_bank = " & tb2 & " and code_t2_bank <= " & tb22 & ")) "
            ElseIf gb2 > 0 And kb2 > 0 And mb2 > 0 And tb2 > 0 Then
                shart = shart & " and ((code_g_bank =" & gb2 & " and code_k_bank <" & kb2 & ") OR (code_g_bank =" & gb2 & " and code_k_bank=" & kb2 & " and code_m_bank <" & mb2 & ") OR   (code_g_bank =" & gb2 & " and code_k_bank=" & kb2 & " and code_m_bank =" & mb2 & " and code_t_bank <=" & tb2 & " ) OR (code_g_bank <" & gb2 & "))"
            ElseIf gb2 > 0 And kb2 > 0 And mb2 > 0 Then
                shart = shart & " and ((code_g_bank =" & gb2 & " and code_k_bank <" & kb2 & ") OR (code_g_bank =" & gb2 & " and code_k_bank=" & kb2 & " and code_m_bank <=" & mb2 & ") or  (code_g_bank <" & gb2 & "))"
            ElseIf gb2 > 0 And kb2 > 0 Then
                shart = shart & " and ((code_g_bank =" & gb2 & " and code_k_bank <=" & kb2 & ") or  (code_g_bank <" & gb2 & "))"
            Else
                shart = shart & ""
            End If
        End If

        '-------------------------------deyn-------------------------------------------------------
        If Form_Kh_Nagd.Visible = True Or Form_Kh_Odat.Visible = True Then

            ' When Form_Kh_Nagd or Form_Kh_Odat is visible, the account bounds use the *_bad
            ' columns for one side and *_bas for the other. The earlier block needs both forms
            ' hidden, so only one of the two blocks runs and both strings still start empty here.
            If k1 > 0 And m1 > 0 And tr1 > 0 And tr12 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_bad =" & g1 & " and code_k_bad >" & k1 & ") or  (code_g_bad >" & g1 & ") or (code_g_bad =" & g1 & " and code_k_bad =" & k1 & " and code_m_bad = " & m1 & " and code_t_bad > " & tr1 & " ) or (code_g_bad =" & g1 & " and code_k_bad =" & k1 & " and code_m_bad > " & m1 & "  )or (code_g_bad =" & g1 & " and code_k_bad =" & k1 & " and code_m_bad = " & m1 & " and code_t_bad = " & tr1 & " and code_t2_bad >= " & tr12 & " )  ) "
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 And tr1 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_bad =" & g1 & " and code_k_bad >" & k1 & ") OR (code_g_bad =" & g1 & " and code_k_bad=" & k1 & " and code_m_bad >" & m1 & ")  OR (code_g_bad =" & g1 & " and code_k_bad=" & k1 & " and code_m_bad =" & m1 & " and code_t_bad >=" & tr1 & " ) OR  (code_g_bad >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_bad =" & g1 & " and code_k_bad >" & k1 & ") OR (code_g_bad =" & g1 & " and code_k_bad=" & k1 & " and code_m_bad >=" & m1 & ")  or   (code_g_bad >" & g1 & "))"

            ElseIf g1 > 0 And k1 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_bad =" & g1 & " and code_k_bad >=" & k1 & ")  or  (code_g_bad >" & g1 & "))"
            Else
                sh_hesab_a = sh_hesab_a & ""
            End If

            ' Upper bound on the bad path, with the same branch order and inclusive deepest level
            ' as the other upper bounds.
            If k2 > 0 And m2 > 0 And tr2 > 0 And tr22 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_bad =" & g2 & " and code_k_bad <" & k2 & ") or  (code_g_bad <" & g2 & ") or (code_g_bad =" & g2 & " and code_k_bad =" & k2 & " and code_m_bad = " & m2 & " and code_t_bad < " & tr2 & " )or (code_g_bad =" & g2 & " and code_k_bad =" & k2 & " and code_m_bad < " & m2 & "  )or (code_g_bad =" & g2 & " and code_k_bad =" & k2 & " and code_m_bad = " & m2 & " and code_t_bad = " & tr2 & " and code_t2_bad <= " & tr22 & ")) "
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 And tr2 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_bad =" & g2 & " and code_k_bad <" & k2 & ") OR (code_g_bad =" & g2 & " and code_k_bad=" & k2 & " and code_m_bad <" & m2 & ") OR   (code_g_bad =" & g2 & " and code_k_bad=" & k2 & " and code_m_bad =" & m2 & " and code_t_bad <=" & tr2 & " ) OR (code_g_bad <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_bad =" & g2 & " and code_k_bad <" & k2 & ") OR (code_g_bad =" & g2 & " and code_k_bad=" & k2 & " and code_m_bad <=" & m2 & ") or  (code_g_bad <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_g_bad =" & g2 & " and code_k_bad <=" & k2 & ") or  (code_g_bad <" & g2 & "))"
            Else
                sh_hesab_a = sh_hesab_a & ""
            End If

            ' The gv/zv lower bound on code_gv_bad and code_zv_bad is driven by the same gv1 and
            ' zv1 values as the h_a side.
            If Val(gv1) > 0 And Val(zv1) > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_gv_bad =" & Val(gv1) & " and code_zv_bad >=" & Val(zv1) & ") or  code_gv_bad >" & Val(gv1) & ")  "
            ElseIf Val(gv1) > 0 Then
                sh_hesab_a = sh_hesab_a & " and ( code_gv_bad >=" & Val(gv1) & ") "
            Else
                sh_hesab_a = sh_hesab_a & ""
            End If
            ' The gv/zv upper bound on the bad side uses gv2 and zv2.
            If Val(gv2) > 0 And Val(zv2) > 0 Then
                sh_hesab_a = sh_hesab_a & " and ((code_gv_bad =" & Val(gv2) & " and code_zv_bad <=" & Val(zv2) & ") or  code_gv_bad <" & Val(gv2) & ")  "
            ElseIf Val(gv2) > 0 Then
                sh_hesab_a = sh_hesab_a & " and ( code_gv_bad<=" & Val(gv2) & ") "
            Else
                sh_hesab_a = sh_hesab_a & ""
            End If

            ' The bas side repeats the lower bound with the same branch tests as the bad side, so
            ' the two strings are filled together.
            If k1 > 0 And m1 > 0 And tr1 > 0 And tr12 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_bas =" & g1 & " and code_k_bas >" & k1 & ") or  (code_g_bas >" & g1 & ") or (code_g_bas =" & g1 & " and code_k_bas =" & k1 & " and code_m_bas = " & m1 & " and code_t_bas > " & tr1 & " ) or (code_g_bas =" & g1 & " and code_k_bas =" & k1 & " and code_m_bas > " & m1 & "  )or (code_g_bas =" & g1 & " and code_k_bas =" & k1 & " and code_m_bas = " & m1 & " and code_t_bas = " & tr1 & " and code_t2_bas >= " & tr12 & " )  ) "
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 And tr1 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_bas =" & g1 & " and code_k_bas >" & k1 & ") OR (code_g_bas =" & g1 & " and code_k_bas=" & k1 & " and code_m_bas >" & m1 & ")  OR (code_g_bas =" & g1 & " and code_k_bas=" & k1 & " and code_m_bas =" & m1 & " and code_t_bas >=" & tr1 & " ) OR  (code_g_bas >" & g1 & "))"
            ElseIf g1 > 0 And k1 > 0 And m1 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_bas =" & g1 & " and code_k_bas >" & k1 & ") OR (code_g_bas =" & g1 & " and code_k_bas=" & k1 & " and code_m_bas >=" & m1 & ")  or   (code_g_bas >" & g1 & "))"

            ElseIf g1 > 0 And k1 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_bas =" & g1 & " and code_k_bas >=" & k1 & ")  or  (code_g_bas >" & g1 & "))"
            Else
                sh_hesab_t = sh_hesab_t & ""
            End If

            ' Upper bound on the bas path from g2 through tr22.
            If k2 > 0 And m2 > 0 And tr2 > 0 And tr22 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_bas =" & g2 & " and code_k_bas <" & k2 & ") or  (code_g_bas <" & g2 & ") or (code_g_bas =" & g2 & " and code_k_bas =" & k2 & " and code_m_bas = " & m2 & " and code_t_bas < " & tr2 & " )or (code_g_bas =" & g2 & " and code_k_bas =" & k2 & " and code_m_bas < " & m2 & "  )or (code_g_bas =" & g2 & " and code_k_bas =" & k2 & " and code_m_bas = " & m2 & " and code_t_bas = " & tr2 & " and code_t2_bas <= " & tr22 & ")) "
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 And tr2 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_bas =" & g2 & " and code_k_bas <" & k2 & ") OR (code_g_bas =" & g2 & " and code_k_bas=" & k2 & " and code_m_bas <" & m2 & ") OR   (code_g_bas =" & g2 & " and code_k_bas=" & k2 & " and code_m_bas =" & m2 & " and code_t_bas <=" & tr2 & " ) OR (code_g_bas <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 And m2 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_bas =" & g2 & " and code_k_bas <" & k2 & ") OR (code_g_bas =" & g2 & " and code_k_bas=" & k2 & " and code_m_bas <=" & m2 & ") or  (code_g_bas <" & g2 & "))"
            ElseIf g2 > 0 And k2 > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_g_bas =" & g2 & " and code_k_bas <=" & k2 & ") or  (code_g_bas <" & g2 & "))"
            Else
                sh_hesab_t = sh_hesab_t & ""
            End If

            ' The gv/zv bounds on the bas columns match those built for the bad columns.
            If Val(gv1) > 0 And Val(zv1) > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_gv_bas =" & Val(gv1) & " and code_zv_bas >=" & Val(zv1) & ") or  code_gv_bas >" & Val(gv1) & ")  "
            ElseIf Val(gv1) > 0 Then
                sh_hesab_t = sh_hesab_t & " and ( code_gv_bas >=" & Val(gv1) & ") "
            Else
                sh_hesab_t = sh_hesab_t & ""
            End If
            If Val(gv2) > 0 And Val(zv2) > 0 Then
                sh_hesab_t = sh_hesab_t & " and ((code_gv_bas =" & Val(gv2) & " and code_zv_bas <=" & Val(zv2) & ") or  code_gv_bas <" & Val(gv2) & ")  "
            ElseIf Val(gv2) > 0 Then
                sh_hesab_t = sh_hesab_t & " and ( code_gv_bas<=" & Val(gv2) & ") "
            Else
                sh_hesab_t = sh_hesab_t & ""
            End If
            If sh_hesab_t <> "" And sh_hesab_a <> "" Then
                ' This merge is the same Mid-based one as above: the bad and bas terms are joined
                ' by OR, so a row passes when either its bad or its bas account path is in range.
                sh_hesab_t = " and ((" & Mid(sh_hesab_a, 5, Len(sh_hesab_a)) & ") or (" & Mid(sh_hesab_t, 5, Len(sh_hesab_t)) & "))"
            ElseIf sh_hesab_a <> "" Then
                sh_hesab_t = sh_hesab_a
            End If
            ' This is the only point where the bad/bas account filter enters shart.
            shart = shart & sh_hesab_t
        End If
        '-------------------------------mohasebat-------------------------------------------------------
        If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True Then
            ' db_show is called only after shart is fully built. Each visible form is refreshed,
            ' so when more than one is visible, each one is refreshed in turn.
            Form_Kh_Aval_Bank_Bargashti_Sandog1.db_show()
        End If
        ' The Form_Kh_Nagd refresh runs independently of the previous check, so it also runs when
        ' Form_Kh_Aval_Bank_Bargashti_Sandog1 is visible.
        If Form_Kh_Nagd.Visible = True Then
            Form_Kh_Nagd.db_show()
        End If
        ' Form_Kh_Odat is refreshed last whenever it is visible.
        If Form_Kh_Odat.Visible = True Then
            Form_Kh_Odat.db_show()
        End If

        ' This filter form closes only after every visible form has been refreshed.
        Me.Close()
    End Sub

End Class
