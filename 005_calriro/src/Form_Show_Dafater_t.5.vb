' Builds record-selection formula fragments, in the {table.field} syntax with "in a to b" ranges
' and like '*…*' patterns, from the filter controls on Form_Daftare_Tafsili and stores them in the
' shared fields s1 to s8. The two routines mirror each other. filter_chap_r filters on the sanad
' table. filter_chap filters on daftar_tafslil and adds sanad_kol exclusions from three check
' boxes. Each routine first blanks the fields it writes, so a filter left empty or skipped adds
' nothing. Option Compare Text makes the combo-box text comparisons below case-insensitive.
Option Compare Text
Partial Public Class Form_Show_Dafater_t
    Inherits System.Windows.Forms.Form

    Public Sub filter_chap_r()
        ' Clearing every fragment first keeps conditions from an earlier call out of the new
        ' selection. s7 is not cleared here but is always reassigned further down.
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s8 = ""
        s_m_code = ""
        s_m_date = ""
        datefilter = False

        If Form_Daftare_Tafsili.Visible Then
            ' Val yields 0 for non-numeric text, so both bounds must be positive. For example, 10
            ' and 25 give " and ({sanad.code_s} in 10 to 25)".
            If Val(Form_Daftare_Tafsili.TextBox1.Text) > 0 And Val(Form_Daftare_Tafsili.TextBox2.Text) > 0 Then
                s1 = " and ({sanad.code_s}  in " & Val(Form_Daftare_Tafsili.TextBox1.Text) & " to  " & Val(Form_Daftare_Tafsili.TextBox2.Text) & ")"

            Else
                s_m_code = ""
                s1 = ""
            End If
            ' ShamsiToMiladi is used only to check that both dates are valid. The formula itself
            ' keeps the original trimmed text as a quoted string range, and datefilter records
            ' that a date range is active.
            If IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox3.Text))) And IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox4.Text))) Then
                datefilter = True
                s2 = " and ({sanad.date_s}  in '" & Trim(Form_Daftare_Tafsili.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Tafsili.TextBox4.Text) & "')"
            Else
                s2 = ""
            End If
            If Not Trim(Form_Daftare_Tafsili.TextBox9.Text) = "" Then
                ' Single quotes are doubled before the text goes into the quoted like pattern. The
                ' whole clause is then passed through toPersianSQL.
                s3 = " and " & ClsFunction.toPersianSQL("{sanad.sharh_articl} like '*" & Replace(Trim(Form_Daftare_Tafsili.TextBox9.Text), "'", "''") & "*'")
            Else
                s3 = ""
            End If
            ' ComboBox1 items 0, 1 and 2 each select a different sabt_m/sabt_g combination, and
            ' any other text adds no condition. The list must hold at least three items, or
            ' Items(2) throws.
            If Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(0)) Then
                s4 = " and   {sanad.sabt_m} = true  and {sanad.sabt_g} = false "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(1)) Then
                s4 = " and   {sanad.sabt_m} = false "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(2)) Then
                s4 = " and  {sanad.sabt_m} = true  and {sanad.sabt_g} = true "
            Else
                s4 = ""
            End If
            ' CDec throws on empty or non-numeric text, so both boxes must hold numbers. Commas
            ' are stripped first, so "1,500" becomes 1500. A row matches when either mab_bad or
            ' mab_bas falls inside the range.
            If CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) > 0 Then

                s5 = " AND (( {sanad.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & ") OR " & _
                "( {sanad.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & "))"
            Else
                s5 = ""
            End If

            ' Item 0 or any unmatched text leaves s6 empty. Items 1 and 2 require a positive
            ' mab_bad or mab_bas respectively.
            If Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(1)) Then

                s6 = " AND {sanad.mab_bad} > 0 "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(2)) Then

                s6 = " AND {sanad.mab_bas} > 0 "
            Else
                s6 = ""
            End If
        End If

        ' This check and the s8 check sit outside the Visible test, so they read the form's text
        ' boxes even when it is hidden. Both bounds must be non-blank, and CDec gets the raw text
        ' without comma removal.
        If Not (Trim(Form_Daftare_Tafsili.TextBox10.Text) = "" Or Trim(Form_Daftare_Tafsili.TextBox11.Text) = "") Then
            s7 = " and ({sanad.shomare}  in " & CDec(Form_Daftare_Tafsili.TextBox10.Text) & " to " & CDec(Form_Daftare_Tafsili.TextBox11.Text) & ")"
        Else
            s7 = ""
        End If
        If Not Trim(Form_Daftare_Tafsili.TextBox12.Text) = "" Then
            ' Single quotes are doubled, and the text is matched anywhere within sh_fish.
            s8 = " and {sanad.sh_fish} like '*" & Replace(Trim(Form_Daftare_Tafsili.TextBox12.Text), "'", "''") & "*'"
        Else
            s8 = ""

        End If

    End Sub

    ''' <summary>
    ''' Writes s1 to s7 but never touches s8.
    ''' </summary>
    Public Sub filter_chap()
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""

        s_m_code = ""
        s_m_date = ""
        s7 = ""
        datefilter = False
        If Form_Daftare_Tafsili.Visible Then


            If Val(Form_Daftare_Tafsili.TextBox1.Text) > 0 And Val(Form_Daftare_Tafsili.TextBox2.Text) > 0 Then
                s1 = " and ({daftar_tafslil.code_s}  in " & Val(Form_Daftare_Tafsili.TextBox1.Text) & " to  " & Val(Form_Daftare_Tafsili.TextBox2.Text) & ")"

            Else
                s_m_code = ""
                s1 = ""
            End If
            ' Each unchecked box appends one exclusion to s1 after any code range. The "or … is
            ' null" part keeps rows whose sanad_kol value is missing.
            If Not Form_Daftare_Tafsili.ch1.Checked Then

                s1 = s1 & " and ({sanad_kol.noe_atf} <> 'سند افتتاحيه'   or {sanad_kol.noe_atf} is null)  "
            End If
            If Not Form_Daftare_Tafsili.ch2.Checked Then

                s1 = s1 & " and ({sanad_kol.noe} <> 1   or  {sanad_kol.noe}  is null)  "
            End If
            If Not Form_Daftare_Tafsili.ch3.Checked Then

                s1 = s1 & " and ({sanad_kol.noe} <> 2   or  {sanad_kol.noe}  is null)  "
            End If
            ' As in filter_chap_r, the Shamsi dates are only validated through conversion, and the
            ' raw text goes into the range.
            If IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox3.Text))) And IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox4.Text))) Then
                datefilter = True
                s2 = " and ({daftar_tafslil.date_s}  in '" & Trim(Form_Daftare_Tafsili.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Tafsili.TextBox4.Text) & "')"
            Else
                s2 = ""
            End If
            If Not Trim(Form_Daftare_Tafsili.TextBox9.Text) = "" Then
                s3 = " and " & ClsFunction.toPersianSQL("{daftar_tafslil.sharh} like '*" & Replace(Trim(Form_Daftare_Tafsili.TextBox9.Text), "'", "''") & "*'")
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
            If CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) > 0 Then

                s5 = " AND (( {daftar_tafslil.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & ") OR " & _
                "( {daftar_tafslil.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & "))"
            Else
                s5 = ""
            End If
            ' Same ComboBox2 mapping as filter_chap_r, applied to daftar_tafslil fields.
            If Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(1)) Then

                s6 = " AND {daftar_tafslil.mab_bad} > 0 "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(2)) Then

                s6 = " AND {daftar_tafslil.mab_bas} > 0 "
            Else
                s6 = ""
            End If
        End If

    End Sub

End Class
