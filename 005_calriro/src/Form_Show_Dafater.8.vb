' Builds Crystal Reports selection-formula fragments over the sanad table from the filter controls
' of whichever ledger form is visible. filter_chap_r clears the shared fields s1 to s7, s_m_code,
' s_m_date and datefilter, then checks Form_Daftare_Kol11, Form_Daftare_Moen,
' Form_Daftare_Tafsili, Form_Daftare_Vabaste1 and Form_Daftare_Hesab in that fixed order. Each
' visible form rewrites s1 to s6, and Vabaste1 and Hesab also rewrite s7, so when several forms
' are visible the last one checked wins. Every non-empty fragment starts with an and-conjunction,
' so it must follow an existing condition. Option Compare Text makes the combo box text
' comparisons case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Partial Public Class Form_Show_Dafater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing; its results are the string fields s1 to s7 and the datefilter flag, which
    ''' are read outside this method. If no form is visible, every fragment stays empty and
    ''' datefilter stays False.
    ''' </summary>
    Sub filter_chap_r()
        ' The fields persist between calls, so they must be reset first, or a filter from an
        ' earlier call would leak into this one.
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""
        ' No branch below assigns s_m_code or s_m_date, so after this method they are always
        ' empty.
        s_m_code = ""
        s_m_date = ""
        ' Set back to True only when a visible form supplies two dates that both convert to valid
        ' Gregorian dates.
        datefilter = False
        Dim d_samat As New DataTable
        d_samat = objDbfunctions.FunQry("select AmzakonandeDafater from samat ", ClsFunction.DataType.DataTable)

        ' Inside each form block, every one of s1 to s6 is assigned on both the true and the false
        ' branch, so a later visible form fully replaces the fragments built here.
        If Form_Daftare_Kol11.Visible = True Then

            ' Val yields 0 for empty or non-numeric text, so the range applies only when both
            ' bounds are positive. For example, 12 and 40 give " and ({sanad.code_s}  in 12 to
            ' 40)", a Crystal inclusive range. If either box is blank, there is no document-number
            ' filter.
            If Val(Form_Daftare_Kol11.TextBox1.Text) > 0 And Val(Form_Daftare_Kol11.TextBox2.Text) > 0 Then

                s1 = " and ({sanad.code_s}  in " & Val(Form_Daftare_Kol11.TextBox1.Text) & " to  " & Val(Form_Daftare_Kol11.TextBox2.Text) & ")"

            Else
                s1 = ""
            End If

            ' The Shamsi text is converted to a Gregorian date only to validate it; the formula
            ' uses the original Shamsi text in quotes. The range is therefore a string comparison,
            ' and it orders dates correctly only when both bounds and date_s share the same
            ' zero-padded layout.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Kol11.TextBox3.Text))) = True And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Kol11.TextBox4.Text))) = True Then
                datefilter = True
                s2 = " and ({sanad.date_s}  in '" & Trim(Form_Daftare_Kol11.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Kol11.TextBox4.Text) & "')"

            Else
                s2 = ""
            End If

            If Trim(Form_Daftare_Kol11.TextBox9.Text) <> "" Then


                ' In Crystal's like operator, * matches any run of characters, so rows match when
                ' sharh_articl contains the typed text anywhere. The whole clause passes through
                ' ClsFunction.toPersianSQL before " and " is prefixed.
                s3 = " and " & ClsFunction.toPersianSQL("{sanad.sharh_articl} like '*" & Trim(Form_Daftare_Kol11.TextBox9.Text) & "*'")
            Else
                s3 = ""
            End If

            ' The choice is by item position, not item text. Index 0 keeps sabt_m true with sabt_g
            ' false, index 1 keeps sabt_m false, and index 2 needs both true. Any other text adds
            ' no filter. The combo box must hold at least three items, or Items throws.
            If Trim(Form_Daftare_Kol11.ComboBox1.Text) = Trim(Form_Daftare_Kol11.ComboBox1.Items(0)) Then
                s4 = " and   {sanad.sabt_m} = true  and {sanad.sabt_g} = false "
            ElseIf Trim(Form_Daftare_Kol11.ComboBox1.Text) = Trim(Form_Daftare_Kol11.ComboBox1.Items(1)) Then
                s4 = " and   {sanad.sabt_m} = false "
            ElseIf Trim(Form_Daftare_Kol11.ComboBox1.Text) = Trim(Form_Daftare_Kol11.ComboBox1.Items(2)) Then
                s4 = " and  {sanad.sabt_m} = true  and {sanad.sabt_g} = true "
            Else
                s4 = ""
            End If

            ' Commas are stripped before CDec, so "1,500,000" becomes 1500000. CDec throws on
            ' blank or non-numeric text, so both amount boxes must hold a number. Because And does
            ' not short-circuit, both boxes are always converted.
            If CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) > 0 And
                      CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) > 0 Then

                ' A row passes if either its mab_bad or its mab_bas lies in the range. With 1000
                ' and 5000, a row with mab_bad 0 and mab_bas 3000 is kept.
                s5 = " AND (( {sanad.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) & ") OR ( {sanad.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) & "))"
            Else
                s5 = ""
            End If

            ' Index 0 falls through to the Else and adds no condition. Index 1 keeps rows with a
            ' positive mab_bad, and index 2 keeps rows with a positive mab_bas.
            If Trim(Form_Daftare_Kol11.ComboBox2.Text) = Trim(Form_Daftare_Kol11.ComboBox2.Items(1)) Then
                s6 = " AND {sanad.mab_bad} > 0 "
            ElseIf Trim(Form_Daftare_Kol11.ComboBox2.Text) = Trim(Form_Daftare_Kol11.ComboBox2.Items(2)) Then
                s6 = " AND {sanad.mab_bas} > 0 "
            Else
                s6 = ""
            End If

        End If



        ' Same rules as the Kol11 block; if both forms are visible, these values replace the Kol11
        ' ones.
        If Form_Daftare_Moen.Visible = True Then

            If Val(Form_Daftare_Moen.TextBox1.Text) > 0 And Val(Form_Daftare_Moen.TextBox2.Text) > 0 Then

                s1 = " and ({sanad.code_s}  in " & Val(Form_Daftare_Moen.TextBox1.Text) & " to  " & Val(Form_Daftare_Moen.TextBox2.Text) & ")"
            Else
                s1 = ""
            End If

            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Moen.TextBox3.Text))) = True And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Moen.TextBox4.Text))) = True Then
                datefilter = True
                s2 = " and ({sanad.date_s}  in '" & Trim(Form_Daftare_Moen.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Moen.TextBox4.Text) & "')"

            Else
                s2 = ""
            End If

            If Trim(Form_Daftare_Moen.TextBox9.Text) <> "" Then


                s3 = " and " & ClsFunction.toPersianSQL("{sanad.sharh_articl} like '*" & Trim(Form_Daftare_Moen.TextBox9.Text) & "*'")
            Else
                s3 = ""
            End If


            If Trim(Form_Daftare_Moen.ComboBox1.Text) = Trim(Form_Daftare_Moen.ComboBox1.Items(0)) Then
                s4 = " and   {sanad.sabt_m} = true  and {sanad.sabt_g} = false "
            ElseIf Trim(Form_Daftare_Moen.ComboBox1.Text) = Trim(Form_Daftare_Moen.ComboBox1.Items(1)) Then
                s4 = " and   {sanad.sabt_m} = false "
            ElseIf Trim(Form_Daftare_Moen.ComboBox1.Text) = Trim(Form_Daftare_Moen.ComboBox1.Items(2)) Then
                s4 = " and  {sanad.sabt_m} = true  and {sanad.sabt_g} = true "
            Else
                s4 = ""
            End If
            ' The same CDec rule applies: a blank amount box on this form raises an exception, and
            ' the fragments built so far are left half-updated.
            If CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) > 0 And
                      CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) > 0 Then

                s5 = " AND (( {sanad.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) & ") OR ( {sanad.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) & "))"
            Else
                s5 = ""
            End If


            If Trim(Form_Daftare_Moen.ComboBox2.Text) = Trim(Form_Daftare_Moen.ComboBox2.Items(1)) Then
                s6 = " AND {sanad.mab_bad} > 0 "
            ElseIf Trim(Form_Daftare_Moen.ComboBox2.Text) = Trim(Form_Daftare_Moen.ComboBox2.Items(2)) Then
                s6 = " AND {sanad.mab_bas} > 0 "
            Else
                s6 = ""
            End If

        End If

        ' Same rules again; its false branch for the number range also clears s_m_code, which is
        ' already empty from the reset.
        If Form_Daftare_Tafsili.Visible = True Then


            If Val(Form_Daftare_Tafsili.TextBox1.Text) > 0 And Val(Form_Daftare_Tafsili.TextBox2.Text) > 0 Then

                s1 = " and ({sanad.code_s}  in " & Val(Form_Daftare_Tafsili.TextBox1.Text) & " to  " & Val(Form_Daftare_Tafsili.TextBox2.Text) & ")"
            Else
                s_m_code = ""
                s1 = ""
            End If

            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox3.Text))) = True And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox4.Text))) = True Then

                datefilter = True
                s2 = " and ({sanad.date_s}  in '" & Trim(Form_Daftare_Tafsili.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Tafsili.TextBox4.Text) & "')"

            Else
                s2 = ""
            End If

            If Trim(Form_Daftare_Tafsili.TextBox9.Text) <> "" Then


                s3 = " and " & ClsFunction.toPersianSQL("{sanad.sharh_articl} like '*" & Trim(Form_Daftare_Tafsili.TextBox9.Text) & "*'")
            Else
                s3 = ""
            End If

            If Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(0)) Then
                s4 = " and   {sanad.sabt_m} = true  and {sanad.sabt_g} = false "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(1)) Then
                s4 = " and   {sanad.sabt_m} = false "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(2)) Then
                s4 = " and  {sanad.sabt_m} = true  and {sanad.sabt_g} = true "
            Else
                s4 = ""
            End If
            If CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) > 0 And
                      CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) > 0 Then

                s5 = " AND (( {sanad.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & ") OR ( {sanad.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & "))"
            Else
                s5 = ""
            End If

            If Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(1)) Then
                s6 = " AND {sanad.mab_bad} > 0 "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(2)) Then
                s6 = " AND {sanad.mab_bas} > 0 "
            Else
                s6 = ""
            End If

        End If

        ' Besides s1 to s6, this block may set s7, which restricts rows to one exact account.
        If Form_Daftare_Vabaste1.Visible = True Then

            If Val(Form_Daftare_Vabaste1.TextBox1.Text) > 0 And Val(Form_Daftare_Vabaste1.TextBox2.Text) > 0 Then

                s1 = " and ({sanad.code_s}  in " & Val(Form_Daftare_Vabaste1.TextBox1.Text) & " to  " & Val(Form_Daftare_Vabaste1.TextBox2.Text) & ")"
            Else
                s1 = ""
            End If

            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Vabaste1.TextBox3.Text))) = True And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Vabaste1.TextBox4.Text))) = True Then

                datefilter = True
                s2 = " and ({sanad.date_s}  in '" & Trim(Form_Daftare_Vabaste1.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Vabaste1.TextBox4.Text) & "')"

            Else
                s2 = ""
            End If

            If Trim(Form_Daftare_Vabaste1.TextBox9.Text) <> "" Then


                s3 = " and " & ClsFunction.toPersianSQL("{sanad.sharh_articl} like '*" & Trim(Form_Daftare_Vabaste1.TextBox9.Text) & "*'")
            Else
                s3 = ""
            End If


            If Trim(Form_Daftare_Vabaste1.ComboBox1.Text) = Trim(Form_Daftare_Vabaste1.ComboBox1.Items(0)) Then
                s4 = " and   {sanad.sabt_m} = true  and {sanad.sabt_g} = false "
            ElseIf Trim(Form_Daftare_Vabaste1.ComboBox1.Text) = Trim(Form_Daftare_Vabaste1.ComboBox1.Items(1)) Then
                s4 = " and   {sanad.sabt_m} = false "
            ElseIf Trim(Form_Daftare_Vabaste1.ComboBox1.Text) = Trim(Form_Daftare_Vabaste1.ComboBox1.Items(2)) Then
                s4 = " and  {sanad.sabt_m} = true  and {sanad.sabt_g} = true "
            Else
                s4 = ""
            End If
            If CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) > 0 And
                      CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) > 0 Then

                s5 = " AND (( {sanad.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) & ") OR ( {sanad.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) & "))"
            Else
                s5 = ""
            End If

            ' g1 acts as the switch: when it is positive, all five code columns must equal the
            ' form's g1, k1, m1, t1 and t12. For example, g1=1, k1=2, m1=3, t1=0, t12=0 gives
            ' "{sanad.code_g}=1 and {sanad.code_k}=2 and {sanad.code_m}=3 and {sanad.code_t}=0 and
            ' {sanad.code_t2}=0". When g1 is 0 or less, s7 is cleared.
            If Form_Daftare_Vabaste1.g1 > 0 Then
                s7 = " and ({sanad.code_g}=" & Form_Daftare_Vabaste1.g1 & " and {sanad.code_k}=" & Form_Daftare_Vabaste1.k1 & " and  {sanad.code_m}=" & Form_Daftare_Vabaste1.m1 & " and  {sanad.code_t}=" & Form_Daftare_Vabaste1.t1 & " and {sanad.code_t2}=" & Form_Daftare_Vabaste1.t12 & " )"
            Else
                s7 = ""
            End If

            If Trim(Form_Daftare_Vabaste1.ComboBox2.Text) = Trim(Form_Daftare_Vabaste1.ComboBox2.Items(1)) Then
                s6 = " AND {sanad.mab_bad} > 0 "

            ElseIf Trim(Form_Daftare_Vabaste1.ComboBox2.Text) = Trim(Form_Daftare_Vabaste1.ComboBox2.Items(2)) Then
                s6 = " AND {sanad.mab_bas} > 0 "
            Else
                s6 = ""
            End If

        End If

        ' Checked last, so when this form is visible its fragments override those of every other
        ' visible form. That includes s7, which otherwise keeps whatever Vabaste1 set.
        If Form_Daftare_Hesab.Visible = True Then
            If Val(Form_Daftare_Hesab.TextBox1.Text) > 0 And Val(Form_Daftare_Hesab.TextBox2.Text) > 0 Then

                s1 = " and ({sanad.code_s}  in " & Val(Form_Daftare_Hesab.TextBox1.Text) & " to  " & Val(Form_Daftare_Hesab.TextBox2.Text) & ")"
            Else
                s1 = ""
            End If

            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Hesab.TextBox3.Text))) = True And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Hesab.TextBox4.Text))) = True Then
                datefilter = True
                s2 = " and ({sanad.date_s}  in '" & Trim(Form_Daftare_Hesab.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Hesab.TextBox4.Text) & "')"

            Else
                s2 = ""
            End If

            If Trim(Form_Daftare_Hesab.TextBox9.Text) <> "" Then


                s3 = " and " & ClsFunction.toPersianSQL("{sanad.sharh_articl} like '*" & Trim(Form_Daftare_Hesab.TextBox9.Text) & "*'")
            Else
                s3 = ""
            End If


            If Trim(Form_Daftare_Hesab.ComboBox1.Text) = Trim(Form_Daftare_Hesab.ComboBox1.Items(0)) Then
                s4 = " and   {sanad.sabt_m} = true  and {sanad.sabt_g} = false "
            ElseIf Trim(Form_Daftare_Hesab.ComboBox1.Text) = Trim(Form_Daftare_Hesab.ComboBox1.Items(1)) Then
                s4 = " and   {sanad.sabt_m} = false "
            ElseIf Trim(Form_Daftare_Hesab.ComboBox1.Text) = Trim(Form_Daftare_Hesab.ComboBox1.Items(2)) Then
                s4 = " and  {sanad.sabt_m} = true  and {sanad.sabt_g} = true "
            Else
                s4 = ""
            End If
            If CDec(Replace(Trim(Form_Daftare_Hesab.TextBox7.Text), ",", "")) > 0 And
                      CDec(Replace(Trim(Form_Daftare_Hesab.TextBox8.Text), ",", "")) > 0 Then

                s5 = " AND (( {sanad.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox8.Text), ",", "")) & ") OR ( {sanad.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox8.Text), ",", "")) & "))"
            Else
                s5 = ""
            End If

            ' Same exact-account rule as Vabaste1, read from this form's g1, k1, m1, t1 and t12
            ' values.
            If Form_Daftare_Hesab.g1 > 0 Then
                s7 = " and ({sanad.code_g}=" & Form_Daftare_Hesab.g1 & " and {sanad.code_k}=" & Form_Daftare_Hesab.k1 & " and  {sanad.code_m}=" & Form_Daftare_Hesab.m1 & " and  {sanad.code_t}=" & Form_Daftare_Hesab.t1 & " and {sanad.code_t2}=" & Form_Daftare_Hesab.t12 & " )"
            Else
                s7 = ""
            End If

            ' As in the other blocks, s6 is assigned after s7, but the two are independent
            ' fragments, so their order does not change the result.
            If Trim(Form_Daftare_Hesab.ComboBox2.Text) = Trim(Form_Daftare_Hesab.ComboBox2.Items(1)) Then
                s6 = " AND {sanad.mab_bad} > 0 "

            ElseIf Trim(Form_Daftare_Hesab.ComboBox2.Text) = Trim(Form_Daftare_Hesab.ComboBox2.Items(2)) Then
                s6 = " AND {sanad.mab_bas} > 0 "
            Else
                s6 = ""
            End If

        End If

    End Sub

End Class
