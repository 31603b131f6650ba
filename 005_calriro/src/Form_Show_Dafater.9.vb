' Builds Crystal Reports record-selection fragments for ledger reports from the filter controls of
' whichever ledger forms are currently visible. filter_chap first clears the shared strings s1
' through s7, s_m_code and s_m_date and the datefilter flag. For each visible form it then writes
' one fragment per filter kind: code range, date range, description search, posting status, amount
' range and debit or credit side, plus, for Form_Daftare_Vabaste1 only, an exact account-code
' match. Every fragment starts with " and" or " AND", so the pieces can be concatenated onto an
' existing formula, and an empty string means no condition. Option Compare Text makes the
' comparisons against combo-box text case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Partial Public Class Form_Show_Dafater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears every fragment before reading any form. A form whose Visible is False contributes
    ''' nothing, so with no visible form every fragment stays empty and datefilter stays False.
    ''' </summary>
    Sub filter_chap()
        ' The reset stops a filter from an earlier call leaking into this one. s_m_date is set
        ' only here, and s7 is set again only in the Form_Daftare_Vabaste1 branch.
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""
        s_m_code = ""
        s_m_date = ""
        ' datefilter becomes True only when a visible form supplies two dates that pass
        ' validation, even in the daftar_kol case below where no date fragment is written.
        datefilter = False
        Dim ddr As New DataTable
        ddr = CType(objDbfunctions.FunQry("select AmzakonandeDafater from samat ", ClsFunction.DataType.DataTable), DataTable)
        ' Fragments in this block name the daftar_kol fields. The four blocks repeat one pattern,
        ' and each uses the table of the form it reads.
        If Form_Daftare_Kol11.Visible = True Then
            ' Val yields 0 for empty or non-numeric text, so a code range is added only when both
            ' bounds are positive. For example, 101 and 105 give " and ({daftar_kol.code_s}  in
            ' 101 to  105)", which is an inclusive Crystal range. The bounds are used in the order
            ' entered.
            If Val(Form_Daftare_Kol11.TextBox1.Text) > 0 And Val(Form_Daftare_Kol11.TextBox2.Text) > 0 Then
                s1 = " and ({daftar_kol.code_s}  in " & Val(Form_Daftare_Kol11.TextBox1.Text) & " to  " & Val(Form_Daftare_Kol11.TextBox2.Text) & ")"
            Else
                s1 = ""
            End If
            ' ShamsiToMiladi is used only to check that both entries are real dates. The fragment
            ' quotes the text as typed, so date_s is matched against the entered strings rather
            ' than the converted values.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Kol11.TextBox3.Text))) = True And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Kol11.TextBox4.Text))) = True Then
                datefilter = True
                ' When ComboBox4 shows one of the three listed entries (closing, opening, closing
                ' of temporary accounts), no date range is added, yet datefilter still reports
                ' that valid dates were given.
                If Form_Daftare_Kol11.ComboBox4.Text.Trim() <> "اختتامیه" And Form_Daftare_Kol11.ComboBox4.Text.Trim() <> "افتتاحیه" And Form_Daftare_Kol11.ComboBox4.Text.Trim() <> "بستن حسابهای موقت" Then
                    s2 = " and ({daftar_kol.date_s}  in '" & Trim(Form_Daftare_Kol11.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Kol11.TextBox4.Text) & "')"
                End If
            Else
                s2 = ""
            End If
            ' The search text is placed between Crystal's * wildcards so that it matches anywhere
            ' in sharh. The whole condition passes through ClsFunction.toPersianSQL before " and "
            ' is prefixed.
            If Trim(Form_Daftare_Kol11.TextBox9.Text) <> "" Then
                s3 = " and " & ClsFunction.toPersianSQL("{daftar_kol.sharh} like '*" & Trim(Form_Daftare_Kol11.TextBox9.Text) & "*'")
            Else
                s3 = ""
            End If
            ' ComboBox1 selects a posting status by position. Item 0 requires sabt_m true and
            ' sabt_g false, item 1 requires sabt_m false, and item 2 requires both to be true. Any
            ' other text adds no condition. The combo needs enough items for each Items(n) that
            ' gets read.
            If Trim(Form_Daftare_Kol11.ComboBox1.Text) = Trim(Form_Daftare_Kol11.ComboBox1.Items(0)) Then
                s4 = " and   {daftar_kol.sabt_m} = true  and {daftar_kol.sabt_g} = false "
            ElseIf Trim(Form_Daftare_Kol11.ComboBox1.Text) = Trim(Form_Daftare_Kol11.ComboBox1.Items(1)) Then
                s4 = " and   {daftar_kol.sabt_m} = false "
            ElseIf Trim(Form_Daftare_Kol11.ComboBox1.Text) = Trim(Form_Daftare_Kol11.ComboBox1.Items(2)) Then
                s4 = " and  {daftar_kol.sabt_m} = true  and {daftar_kol.sabt_g} = true "
            Else
                s4 = ""
            End If


            ' Commas are stripped first, so a grouped amount such as "1,000,000" converts to
            ' 1000000. CDec cannot convert empty or non-numeric text, so both boxes must hold a
            ' number, and both must be above 0 for a range to be added.
            If CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) > 0 Then
                ' A row passes when either its mab_bad or its mab_bas falls in the range. For
                ' example, bounds of 500 and 2000 keep a row with mab_bad 0 and mab_bas 1500.
                s5 = " AND (( {daftar_kol.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) & ") OR ( {daftar_kol.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) & "))"

            Else
                s5 = ""
            End If
            ' ComboBox2 item 1 keeps rows with a positive mab_bad, and item 2 keeps rows with a
            ' positive mab_bas. Item 0 or any other text adds nothing. This condition is ANDed
            ' with any amount range in s5.
            If Trim(Form_Daftare_Kol11.ComboBox2.Text) = Trim(Form_Daftare_Kol11.ComboBox2.Items(1)) Then
                s6 = " AND {daftar_kol.mab_bad} > 0 "
            ElseIf Trim(Form_Daftare_Kol11.ComboBox2.Text) = Trim(Form_Daftare_Kol11.ComboBox2.Items(2)) Then
                s6 = " AND {daftar_kol.mab_bas} > 0 "
            Else
                s6 = ""
            End If


        End If
        ' The daftar_moein block assigns s1 through s6 in every branch. If Form_Daftare_Kol11 was
        ' also visible, all of its fragments are overwritten here.
        If Form_Daftare_Moen.Visible = True Then
            If Val(Form_Daftare_Moen.TextBox1.Text) > 0 And Val(Form_Daftare_Moen.TextBox2.Text) > 0 Then
                s1 = " and ({daftar_moein.code_s}  in " & Val(Form_Daftare_Moen.TextBox1.Text) & " to  " & Val(Form_Daftare_Moen.TextBox2.Text) & ")"
            Else
                s1 = ""
            End If
            ' Unlike the daftar_kol block, the date range is written whenever both dates are
            ' valid, with no ComboBox4 exception.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Moen.TextBox3.Text))) = True And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Moen.TextBox4.Text))) = True Then
                datefilter = True
                s2 = " and ({daftar_moein.date_s}  in '" & Trim(Form_Daftare_Moen.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Moen.TextBox4.Text) & "')"
            Else
                s2 = ""
            End If

            If Trim(Form_Daftare_Moen.TextBox9.Text) <> "" Then
                s3 = " and " & ClsFunction.toPersianSQL("{daftar_moein.sharh} like '*" & Trim(Form_Daftare_Moen.TextBox9.Text) & "*'")
            Else
                s3 = ""
            End If
            If Trim(Form_Daftare_Moen.ComboBox1.Text) = Trim(Form_Daftare_Moen.ComboBox1.Items(0)) Then
                s4 = " and   {daftar_moein.sabt_m} = true  and {daftar_moein.sabt_g} = false "
            ElseIf Trim(Form_Daftare_Moen.ComboBox1.Text) = Trim(Form_Daftare_Moen.ComboBox1.Items(1)) Then
                s4 = " and   {daftar_moein.sabt_m} = false "
            ElseIf Trim(Form_Daftare_Moen.ComboBox1.Text) = Trim(Form_Daftare_Moen.ComboBox1.Items(2)) Then
                s4 = " and  {daftar_moein.sabt_m} = true  and {daftar_moein.sabt_g} = true "

            Else
                s4 = ""
            End If


            ' The same comma stripping and two-positive-bounds rule as the daftar_kol amount range
            ' apply here.
            If CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) > 0 Then
                s5 = " AND (( {daftar_moein.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) & ") OR ( {daftar_moein.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) & "))"

            Else
                s5 = ""
            End If
            If Trim(Form_Daftare_Moen.ComboBox2.Text) = Trim(Form_Daftare_Moen.ComboBox2.Items(1)) Then
                s6 = " AND {daftar_moein.mab_bad} > 0 "
            ElseIf Trim(Form_Daftare_Moen.ComboBox2.Text) = Trim(Form_Daftare_Moen.ComboBox2.Items(2)) Then
                s6 = " AND {daftar_moein.mab_bas} > 0 "
            Else
                s6 = ""
            End If
        End If
        ' ComboBox4 chooses the table: item 0 builds fragments on daftar_tafslil and item 1 on
        ' daftar_tafslil2. If the text matches neither item, nothing is written, so the reset
        ' values, or values from an earlier visible form, remain.
        If Form_Daftare_Tafsili.Visible = True Then
            If Trim(Form_Daftare_Tafsili.ComboBox4.Text) = Trim(Form_Daftare_Tafsili.ComboBox4.Items(0)) Then
                If Val(Form_Daftare_Tafsili.TextBox1.Text) > 0 And Val(Form_Daftare_Tafsili.TextBox2.Text) > 0 Then
                    s1 = " and ({daftar_tafslil.code_s}  in " & Val(Form_Daftare_Tafsili.TextBox1.Text) & " to  " & Val(Form_Daftare_Tafsili.TextBox2.Text) & ")"
                Else
                    s_m_code = ""
                    s1 = ""
                End If
                ' Both Tafsili branches validate the dates and quote the typed text, the same way
                ' as the blocks above.
                If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox3.Text))) = True And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox4.Text))) = True Then
                    datefilter = True

                    s2 = " and ({daftar_tafslil.date_s}  in '" & Trim(Form_Daftare_Tafsili.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Tafsili.TextBox4.Text) & "')"
                Else
                    s2 = ""
                End If

                If Trim(Form_Daftare_Tafsili.TextBox9.Text) <> "" Then
                    s3 = " and " & ClsFunction.toPersianSQL("{daftar_tafslil.sharh} like '*" & Trim(Form_Daftare_Tafsili.TextBox9.Text) & "*'")
                Else
                    s3 = ""
                End If
                If Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(0)) Then
                    s4 = " and   {daftar_tafslil.sabt_m} = true  and {daftar_tafslil.sabt_g} = false "
                ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(1)) Then
                    s4 = " and   {daftar_tafslil.sabt_m} = false "
                ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(2)) Then
                    s4 = " and  {daftar_tafslil.sabt_m} = true  and {daftar_tafslil.sabt_g} = true "
                Else
                    s4 = ""
                End If
                ' The amount range here needs both TextBox7 and TextBox8 to convert with CDec and
                ' to be positive.
                If CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) > 0 Then

                    s5 = " AND (( {daftar_tafslil.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & ") OR ( {daftar_tafslil.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & "))"

                Else
                    s5 = ""
                End If
                If Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(1)) Then
                    s6 = " AND {daftar_tafslil.mab_bad} > 0 "
                ElseIf Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(2)) Then
                    s6 = " AND {daftar_tafslil.mab_bas} > 0 "
                Else
                    s6 = ""
                End If
            End If
            ' This branch mirrors the item 0 branch field for field, with daftar_tafslil2 in place
            ' of daftar_tafslil. Both branches write only if items 0 and 1 have the same text, and
            ' then this one wins.
            If Trim(Form_Daftare_Tafsili.ComboBox4.Text) = Trim(Form_Daftare_Tafsili.ComboBox4.Items(1)) Then
                If Val(Form_Daftare_Tafsili.TextBox1.Text) > 0 And Val(Form_Daftare_Tafsili.TextBox2.Text) > 0 Then
                    s1 = " and ({daftar_tafslil2.code_s}  in " & Val(Form_Daftare_Tafsili.TextBox1.Text) & " to  " & Val(Form_Daftare_Tafsili.TextBox2.Text) & ")"
                Else
                    s_m_code = ""
                    s1 = ""
                End If
                If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox3.Text))) = True And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox4.Text))) = True Then
                    datefilter = True

                    s2 = " and ({daftar_tafslil2.date_s}  in '" & Trim(Form_Daftare_Tafsili.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Tafsili.TextBox4.Text) & "')"
                Else
                    s2 = ""
                End If

                If Trim(Form_Daftare_Tafsili.TextBox9.Text) <> "" Then
                    s3 = " and " & ClsFunction.toPersianSQL("{daftar_tafslil2.sharh} like '*" & Trim(Form_Daftare_Tafsili.TextBox9.Text) & "*'")
                Else
                    s3 = ""
                End If
                If Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(0)) Then
                    s4 = " and   {daftar_tafslil2.sabt_m} = true  and {daftar_tafslil2.sabt_g} = false "
                ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(1)) Then
                    s4 = " and   {daftar_tafslil2.sabt_m} = false "
                ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(2)) Then
                    s4 = " and  {daftar_tafslil2.sabt_m} = true  and {daftar_tafslil2.sabt_g} = true "
                Else
                    s4 = ""
                End If
                If CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) > 0 Then
                    s5 = " AND (( {daftar_tafslil2.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & ") OR ( {daftar_tafslil2.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & "))"

                Else
                    s5 = ""
                End If
                If Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(1)) Then
                    s6 = " AND {daftar_tafslil2.mab_bad} > 0 "
                ElseIf Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(2)) Then
                    s6 = " AND {daftar_tafslil2.mab_bas} > 0 "
                Else
                    s6 = ""
                End If
            End If

        End If
        ' Form_Daftare_Vabaste1 is checked last, so its fragments override those of any other
        ' visible form. It is also the only source of s7.
        If Form_Daftare_Vabaste1.Visible = True Then
            If Val(Form_Daftare_Vabaste1.TextBox1.Text) > 0 And Val(Form_Daftare_Vabaste1.TextBox2.Text) > 0 Then
                s1 = " and ({daftar_m_hazine.code_s}  in " & Val(Form_Daftare_Vabaste1.TextBox1.Text) & " to  " & Val(Form_Daftare_Vabaste1.TextBox2.Text) & ")"
            Else
                s1 = ""
            End If
            ' The same date validation applies, giving a quoted range on daftar_m_hazine.date_s.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Vabaste1.TextBox3.Text))) = True And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Vabaste1.TextBox4.Text))) = True Then
                datefilter = True

                s2 = " and ({daftar_m_hazine.date_s}  in '" & Trim(Form_Daftare_Vabaste1.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Vabaste1.TextBox4.Text) & "')"
            Else
                s2 = ""
            End If

            If Trim(Form_Daftare_Vabaste1.TextBox9.Text) <> "" Then
                s3 = " and " & ClsFunction.toPersianSQL("{daftar_m_hazine.sharh} like '*" & Trim(Form_Daftare_Vabaste1.TextBox9.Text) & "*'")
            Else
                s3 = ""
            End If
            If Trim(Form_Daftare_Vabaste1.ComboBox1.Text) = Trim(Form_Daftare_Vabaste1.ComboBox1.Items(0)) Then
                s4 = " and   {daftar_m_hazine.sabt_m} = true  and {daftar_m_hazine.sabt_g} = false "
            ElseIf Trim(Form_Daftare_Vabaste1.ComboBox1.Text) = Trim(Form_Daftare_Vabaste1.ComboBox1.Items(1)) Then
                s4 = " and   {daftar_m_hazine.sabt_m} = false "
            ElseIf Trim(Form_Daftare_Vabaste1.ComboBox1.Text) = Trim(Form_Daftare_Vabaste1.ComboBox1.Items(2)) Then
                s4 = " and  {daftar_m_hazine.sabt_m} = true  and {daftar_m_hazine.sabt_g} = true "
            Else
                s4 = ""
            End If
            ' Any grouping commas are removed before conversion, and both bounds must be positive
            ' for the mab_bad or mab_bas range to be added.
            If CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) > 0 Then

                s5 = " AND (( {daftar_m_hazine.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) & ") OR ( {daftar_m_hazine.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) & "))"

            Else
                s5 = ""
            End If
            ' s7 is built only when g1 is positive. The row must then match all five codes at
            ' once. For example, g1=1, k1=2, m1=3, t1=0 and t12=0 also require code_t and code_t2
            ' to equal 0.
            If Form_Daftare_Vabaste1.g1 > 0 Then
                s7 = " and ({daftar_m_hazine.code_g}=" & Form_Daftare_Vabaste1.g1 & " and {daftar_m_hazine.code_k}=" & Form_Daftare_Vabaste1.k1 & " and  {daftar_m_hazine.code_m}=" & Form_Daftare_Vabaste1.m1 & " and  {daftar_m_hazine.code_t}=" & Form_Daftare_Vabaste1.t1 & " and {daftar_m_hazine.code_t2}=" & Form_Daftare_Vabaste1.t12 & " )"

            Else
                s7 = ""
            End If
            ' The debit or credit choice here follows the same item positions as the other blocks:
            ' item 1 keeps positive mab_bad and item 2 keeps positive mab_bas.
            If Trim(Form_Daftare_Vabaste1.ComboBox2.Text) = Trim(Form_Daftare_Vabaste1.ComboBox2.Items(1)) Then
                s6 = " AND {daftar_m_hazine.mab_bad} > 0 "
            ElseIf Trim(Form_Daftare_Vabaste1.ComboBox2.Text) = Trim(Form_Daftare_Vabaste1.ComboBox2.Items(2)) Then
                s6 = " AND {daftar_m_hazine.mab_bas} > 0 "
            Else
                s6 = ""
            End If
        End If

    End Sub
End Class
