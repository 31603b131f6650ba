' Builds report filter fragments for daftar_tafslil2 from the controls of Form_Daftare_Tafsili
' when that form is visible, and sets datefilter. Each fragment goes into a shared string field:
' s1 holds the code range, s2 the date range, s3 the description text, s4 the sabt status, s5 the
' amount range and s6 the bad/bas side. Each fragment begins with "and" so it can be appended to a
' base formula. Option Compare Text makes the combo-box comparisons case-insensitive.
Option Compare Text
Partial Public Class Form_Show_Dafater_t
    Inherits System.Windows.Forms.Form


    Public Sub filter_chap2()
        ' Every field is cleared first, including s7, s_m_code and s_m_date, so a hidden form or
        ' an unmatched control leaves no fragment from an earlier call.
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
            ' Both bounds must be positive. For example, 100 and 250 give "in 100 to 250", while a
            ' blank box gives Val 0 and skips the code filter.
            If Val(Form_Daftare_Tafsili.TextBox1.Text) > 0 And Val(Form_Daftare_Tafsili.TextBox2.Text) > 0 Then

                s1 = " and ({daftar_tafslil2.code_s}  in " & Val(Form_Daftare_Tafsili.TextBox1.Text) & " to  " & Val(Form_Daftare_Tafsili.TextBox2.Text) & ")"
            Else
                s_m_code = ""
                s1 = ""
            End If
            ' The conversion only validates the Shamsi text; the formula compares the original
            ' Shamsi strings.
            If IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox3.Text))) And IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox4.Text))) Then
                datefilter = True

                s2 = " and ({daftar_tafslil2.date_s}  in '" & Trim(Form_Daftare_Tafsili.TextBox3.Text) & "' to '" & Trim(Form_Daftare_Tafsili.TextBox4.Text) & "')"

            Else
                s2 = ""
            End If


            If Trim(Form_Daftare_Tafsili.TextBox9.Text) <> "" Then
                s3 = " and " + ClsFunction.toPersianSQL("{daftar_tafslil2.sharh} like '*" + Trim(Form_Daftare_Tafsili.TextBox9.Text) + "*'")
            Else
                s3 = ""
            End If
            ' The choice is matched by its position in the item list, so reordering the items
            ' changes which filter is chosen.
            If Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(0)) Then
                s4 = " and   {daftar_tafslil2.sabt_m} = true  and {daftar_tafslil2.sabt_g} = false "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(1)) Then
                s4 = " and   {daftar_tafslil2.sabt_m} = false "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(2)) Then
                s4 = " and  {daftar_tafslil2.sabt_m} = true  and {daftar_tafslil2.sabt_g} = true "
            Else : s4 = ""
            End If

            ' Commas are removed before CDec, and blank or non-numeric text makes CDec throw here.
            If CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) > 0 Then
                ' The single range is tested against both mab_bad and mab_bas, and either one
                ' matching keeps the record.
                s5 = " AND (( {daftar_tafslil2.mab_bad} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & ") OR ( {daftar_tafslil2.mab_bas} in " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " to  " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & "))"
            Else
                s5 = ""
            End If
            ' Item 0 matches neither branch, so it adds no side filter.
            If Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(1)) Then
                s6 = " AND {daftar_tafslil2.mab_bad} > 0 "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(2)) Then
                s6 = " AND {daftar_tafslil2.mab_bas} > 0 "
            Else
                s6 = ""
            End If


        End If


    End Sub

End Class
